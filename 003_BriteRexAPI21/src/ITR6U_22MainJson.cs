/*
 * Defines a tree of nested classes that Newtonsoft.Json turns into, or fills from, one nested JSON
 * document, with ITR6U_22MainJson at the root and ITR, then ITR6, as the two levels below it. A
 * caller fills the properties and the serializer walks the tree, writing each property as a key.
 * In the other direction, the serializer reads a document and sets the matching properties. Two
 * mechanisms decide which keys are written: NullValueHandling.Ignore attributes drop objects and
 * lists left null, and ShouldSerialize methods drop empty strings and zero numbers. Neither
 * affects reading, so a key left out of the output reads back as null or zero.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        /// <summary>
        /// Sole property of the root. With default naming, the output starts with an "ITR" key
        /// whose value holds an "ITR6" key.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            /// <summary>
            /// None of the properties in ITR6JSon has a ShouldSerialize method, so whether a
            /// section is written depends only on its attribute and on the serializer's own null
            /// setting.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }
            /// <summary>
            /// Holds every section of the document as a property. Sections marked
            /// NullValueHandling.Ignore are left out while null, so a caller includes a schedule
            /// just by assigning an object to it. Sections without that setting, such as
            /// CreationInfo, PartA_GEN1, PARTA_PL and Verification, are not filtered here; a null
            /// one is handled by the serializer settings.
            /// </summary>
            public class ITR6JSon
            {
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot, so the attribute
                /// maps the property PartB_ATI to "PartB-ATI" for both writing and reading. Because
                /// this attribute sets only the name, a null value here is not dropped by the
                /// attribute itself.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// With TradingAccount and the two IndAS account sections below, the Ignore setting
                /// lets a caller fill just the accounts it has and leave the others null, which
                /// keeps their keys out of the output.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// Unlike the account sections around it, PARTA_PL has no Ignore setting, and
                /// neither does PARTA_PLIndAS, so leaving either null does not by itself remove its
                /// key.
                /// </summary>
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                /// <summary>
                /// The property shares its name with its type, which C# accepts; here the name
                /// resolves to the type where a type is expected and to the property elsewhere.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OL PARTA_OL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJSon ScheduleHP { get; set; }
                public CorpScheduleBPJSon CorpScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDCGJSon ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGJSon ScheduleCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITRScheduleUDJSon ITRScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJSon Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80RAJSon Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJSon ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleMATJSon ScheduleMAT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleMATCJSon ScheduleMATC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleBBSJSon ScheduleBBS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTPSAJSon ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1JSon ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJSon ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSHJSon ScheduleSH { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJSon ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleGSTJSon ScheduleGST { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFDJSon ScheduleFD { get; set; }
                /// <summary>
                /// Same hyphen mapping as PartB-ATI: the property PartB_TI is read and written
                /// under the key "PartB-TI", and only the name is set.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                public PartB_TTIJSon PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJSon ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJSon ScheduleTCS { get; set; }
                /// <summary>
                /// No Ignore setting, so a null Verification is left to the serializer settings
                /// rather than dropped.
                /// </summary>
                public VerificationJSon Verification { get; set; }
            }

            #region Form Type 
            /// <summary>
            /// None of these string fields has a test of its own, so each is written whenever the
            /// CreationInfo object exists. JSONCreationDate is a string, so the serializer writes
            /// exactly the text the caller gives it, with no date formatting.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }

            /// <summary>
            /// All five values are plain strings written as given. The assessment year and version
            /// numbers are neither checked nor reformatted by this class.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            #endregion

            #region PartA

            /// <summary>
            /// Pairs the organisation's identity with its filing status. Neither property has an
            /// attribute, so a null sub-object is left to the serializer settings instead of being
            /// dropped.
            /// </summary>
            public class PartA_GEN1JSon
            {
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                /// <summary>
                /// The classes nested inside this one add no keys by themselves; only the
                /// properties that hold an instance of them, Address and AssesseeName, produce
                /// keys.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }

                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json looks for a public bool method named ShouldSerialize
                    /// followed by the property name and skips that key when the method returns
                    /// false. Here both null and "" return false, so CINissuedByMCA is omitted. A
                    /// value of " " is not empty and is still written.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(CINissuedByMCA))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// Address has no Ignore setting, unlike Phone inside it.
                    /// </summary>
                    public AddressJSon Address { get; set; }

                    /// <summary>
                    /// Mixes fields that have no test with fields dropped when empty or zero.
                    /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode, CountryCode,
                    /// MobileNo and EmailAddress are not filtered here; the others each have their
                    /// own ShouldSerialize method.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }

                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The decision is made on every serialization. Setting ResidenceName back
                        /// to "" after it held text removes the key again from the next output.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// RoadOrStreet is optional by the same rule as ResidenceName: null or ""
                        /// leaves it out.
                        /// </summary>
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else return true;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int and cannot be null, so zero stands for absent: the
                        /// method below returns false for 0 and the key is omitted, while 123456
                        /// would be written. Reading a document without the key leaves PinCode at
                        /// 0, so a write, read, write cycle keeps it absent.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // Only zero is tested, so a negative number would still be written.
                            if (PinCode != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// PinCode and ZipCode are tested independently, so the output can carry
                        /// both, either one or neither.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Null drops the whole Phone object. Once a Phone exists, STDcode and
                        /// PhoneNo have no tests, so both are written even when they are 0.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }

                        /// <summary>
                        /// A CountryCodeMobile of 0 is omitted. MobileNo, declared next, has no
                        /// test, so an unset mobile number is written as 0.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (CountryCodeMobile != 0)
                                return true;
                            else return false;
                        }
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// CountryCodeMobileNoSec and MobileNoSec are checked separately. Setting
                        /// only MobileNoSec to 9876543210 writes that key alone, with no country
                        /// code beside it.
                        /// </summary>
                        public long CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec != 0)
                                return true;
                            else return false;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec != 0)
                                return true;
                            else return false;
                        }
                        public string EmailAddress { get; set; }
                        /// <summary>
                        /// EmailAddress is not filtered, while EmailAddressSecondary is dropped
                        /// when null or "".
                        /// </summary>
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else return true;
                        }

                    }

                    /// <summary>
                    /// SurNameOrOrgName has no test; only OrgOldName is optional.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }

                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(OrgOldName))
                                return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// Both dates are strings, so no date conversion happens here.
                    /// DateOFFormOrIncorp has no test, while DateofBusCommencement is omitted when
                    /// null or "".
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (string.IsNullOrEmpty(DateofBusCommencement))
                            return false;
                        else return true;
                    }
                    public string StatusOrCompanyType { get; set; }

                    /// <summary>
                    /// StatusOrCompanyType and DomesticCompFlg have no tests and are written as
                    /// they stand.
                    /// </summary>
                    public string DomesticCompFlg { get; set; }
                }

                /// <summary>
                /// Most fields here are optional by one of two rules: strings are dropped when null
                /// or "", and long numbers are dropped when 0. Among the fields with no test at all
                /// are ResidentialStatus, FinancialStmtFlag, UnderLiquidation, FiiFpiFlag,
                /// Sec581AFlag, AsseseeRepFlg and StartUpDPIITFlag.
                /// </summary>
                public class FilingStatusJSon
                {
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// IncomeTaxSec is an int with no test, so under an existing ReturnFileSec it
                    /// is written as 0 when never set.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }

                    /// <summary>
                    /// ReceiptNo is a long: 0 means absent and is omitted, while any other value,
                    /// such as 123, is written.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else return false;
                    }

                    /// <summary>
                    /// The following notice and date fields are strings, each tested on its own.
                    /// Filling NoticeDateUnderSec does not force UniqueNumNoticeUs to appear.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (string.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (string.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else return true;
                    }
                    public string ResidentialStatus { get; set; }
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (string.IsNullOrEmpty(Section115BA))
                            return false;
                        else return true;
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (string.IsNullOrEmpty(Section115BAAY))
                            return false;
                        else return true;
                    }
                    public long ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (ReceiptNo115BA != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// A C# identifier cannot start with a digit, so the attribute maps
                    /// BAFormFiledDate to the key "115BAFormFiledDate". The ShouldSerialize method
                    /// below is matched by the C# property name, not by the JSON key, which is why
                    /// it is named ShouldSerializeBAFormFiledDate.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (string.IsNullOrEmpty(BAFormFiledDate))
                            return false;
                        else return true;
                    }
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (string.IsNullOrEmpty(Section115CurrAY))
                            return false;
                        else return true;
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (string.IsNullOrEmpty(SectionCurrAY))
                            return false;
                        else return true;
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (string.IsNullOrEmpty(Section115CurrAYDate))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// Same zero rule as ReceiptNo: Section115CurrAYRecNo is written only when it
                    /// is not 0.
                    /// </summary>
                    public long Section115CurrAYRecNo { get; set; }
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (Section115CurrAYRecNo != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// GrossReceipt is a string, so the text "0" is written. Only null or "" is
                    /// skipped, unlike the long fields, where 0 is skipped.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (string.IsNullOrEmpty(GrossReceipt))
                            return false;
                        else return true;
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (string.IsNullOrEmpty(ResidentSec90))
                            return false;
                        else return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(NRI_PE))
                            return false;
                        else return true;
                    }
                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (string.IsNullOrEmpty(NriSEPinIndia))
                            return false;
                        else return true;
                    }
                    public long AggrPaymentTransac { get; set; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        if (AggrPaymentTransac != 0)
                            return true;
                        else return false;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        if (NumberOfUsers != 0)
                            return true;
                        else return false;
                    }
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (string.IsNullOrEmpty(RegistratedLaw))
                            return false;
                        else return true;
                    }
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (string.IsNullOrEmpty(IsIfsc))
                            return false;
                        else return true;
                    }
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else return true;
                    }
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// A null AssesseeRep drops the whole object, regardless of what AsseseeRepFlg
                    /// holds; no method here links the two.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// RepName, RepCapacity, RepAddress and RepPAN have no tests. RepAadhaar is the
                    /// only field in this class that is left out when null or "".
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// No method reads StartUpDPIITFlag. Each field that follows is included only
                    /// by its own value, so it can appear whatever the flag says.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                            return false;
                        else return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(InterMinisterialCertFlag))
                            return false;
                        else return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(CertificationNumber))
                            return false;
                        else return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (string.IsNullOrEmpty(Form2AccordPara5DPIITFlag))
                            return false;
                        else return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (string.IsNullOrEmpty(DateOfFilingForm2))
                            return false;
                        else return true;
                    }
                }
            }
            #endregion
            #region Part A_Gen2

            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// LiableSec44AAflg and IncDclrdUs have no tests and are written as they stand.
                /// </summary>
                public string LiableSec44AAflg { get; set; }

                public string IncDclrdUs { get; set; }

                /// <summary>
                /// TotalSalesExcOneCr, AgrOFAllAmtsRcvd and AgrOFAllPayMade are strings tested
                /// separately, so any subset of them can be written.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else return true;
                }

                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        return false;
                    else return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade))
                        return false;
                    else return true;
                }
                /// <summary>
                /// Neither flag is consulted when writing AuditInfo below. AuditInfo is dropped
                /// only when it is null, whatever AuditedByAccountantFlg says.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }

                /// <summary>
                /// Same pattern as above: LiableSec92Eflg has no test, and AuditDetails92E is left
                /// out only when null.
                /// </summary>
                public string LiableSec92Eflg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }

                public string AccountAuditFlag { get; set; }
                /// <summary>
                /// Null drops the key, but an empty list is not null and is written as []. To leave
                /// the key out entirely, keep the list null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }

                /// <summary>
                /// Same null rule as AuditDetails: an empty AuditReportDetails list still produces
                /// [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }

                /// <summary>
                /// HoldingStatus has no Ignore setting, so a null value is left to the serializer
                /// settings.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }

                /// <summary>
                /// Null omits the key; an empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }
            }
            #endregion
        }
    }
}
