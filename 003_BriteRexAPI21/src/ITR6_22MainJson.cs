/*
 * Defines the object graph for an ITR6 return document, which Newtonsoft.Json turns into JSON and
 * reads back. The caller fills an ITR6_22MainJson, whose single ITR property holds the ITR6 object
 * with one property per section. Each nested class carries its own values, and no member reads
 * another class's state. The serializer decides which keys to write. Properties marked
 * NullValueHandling.Ignore are dropped when null. Properties with a matching public
 * ShouldSerializeX method are dropped when that method returns false. Newtonsoft calls those
 * methods only while writing, so reading JSON back sets every key that is present.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    #region ITR6 DataStructure
    #region MainClass
    public partial class ITR6_22MainJson
    {
        /// <summary>
        /// Gives the output its outer key, so a serialized instance looks like
        /// {"ITR":{"ITR6":{...}}}; leaving this null yields no ITR6 content at all.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// The only member of ITRJSon, so the return body always sits one level down under the
            /// "ITR6" key.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }

            #region ITR6
            /// <summary>
            /// Holds every section of the return. The unmarked properties (CreationInfo, Form_ITR6,
            /// PartA_GEN1, PartA_GEN2For6, the two balance-sheet parts, PARTA_PL, PARTA_PLIndAS,
            /// CorpScheduleBP, PartB_TI, PartB_TTI, Verification) are written or skipped when null
            /// according to the serializer settings, while each attribute-marked schedule
            /// disappears from the output whenever it is null.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// Has no attribute, so under default serializer settings a null value is written
                /// as "CreationInfo":null rather than being left out.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// With NullValueHandling.Ignore, a return that never assigns this property
                /// produces no "ManufacturingAccount" key at all, instead of a key holding null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                /// <summary>
                /// The IndAS properties sit beside the plain ones as separate keys. Nothing in this
                /// class makes one set exclude the other, so callers must leave unused sections
                /// null to keep them out of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OL PARTA_OL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJSon ScheduleHP { get; set; }
                public CorpScheduleBPJSon CorpScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDCGJSon ScheduleDCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGJSon ScheduleCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleUDJSon ITRScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJSon Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJSon Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJSon ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleMATJSon ScheduleMAT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleMATCJSon ScheduleMATC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleBBSJSon ScheduleBBS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJSon ScheduleTPSA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1JSon ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJSon ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSHJSon ScheduleSH { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleALJSon ScheduleAL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJSon ScheduleGST { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFDJSon ScheduleFD { get; set; }
                /// <summary>
                /// A C# identifier cannot contain a hyphen, so the attribute maps this property to
                /// the key "PartB-TI". It sets no NullValueHandling, so a null value follows the
                /// serializer settings like the other unmarked sections.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                public PartB_TTIJSon PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJSon ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJSon ScheduleTCS { get; set; }
                /// <summary>
                /// Unmarked like the other core parts, so it is not dropped by this class when
                /// null.
                /// </summary>
                public VerificationJSon Verification { get; set; }

            }
            #endregion

            #region CreationInfo
            /// <summary>
            /// All six members are plain strings with no conditions. Each is written as given,
            /// including an empty string, and a null follows the serializer settings. Digest is
            /// stored and emitted as-is, and nothing here computes it.
            /// </summary>
            public class CreationInfoJSon
            {
                public String SWVersionNo { get; set; }
                public String SWCreatedBy { get; set; }
                public String JSONCreatedBy { get; set; }
                public String JSONCreationDate { get; set; }
                public String IntermediaryCity { get; set; }
                public String Digest { get; set; }
            }
            #endregion

            #region Form_ITR6
            /// <summary>
            /// Identifies the form, assessment year and schema; the class applies no checks and no
            /// defaults, so whatever the caller assigns is written verbatim.
            /// </summary>
            public class Form_ITR6JSon
            {
                public String FormName { get; set; }
                public String Description { get; set; }
                public String AssessmentYear { get; set; }
                public String SchemaVer { get; set; }
                public String FormVer { get; set; }
            }
            #endregion

            #region PartA_GEN1
            /// <summary>
            /// Groups the organisation details and the filing status. Neither property has an
            /// attribute, so both are expected to be filled before writing.
            /// </summary>
            public class PartA_GEN1JSon
            {
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                #region OrgfirmInfo
                /// <summary>
                /// Mixes required strings with optional ones. Each optional property is paired with
                /// a ShouldSerialize method directly below it, so its key appears only when it
                /// holds a value.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public String PAN { get; set; }
                    public String CINissuedByMCA { set; get; }
                    /// <summary>
                    /// Newtonsoft finds a public bool method named ShouldSerialize plus the
                    /// property name and calls it while writing. For example, CINissuedByMCA = ""
                    /// or null returns false and the key is omitted, while any non-empty text
                    /// returns true and the key is written.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (String.IsNullOrEmpty(CINissuedByMCA))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// Has no ShouldSerialize method, so unlike the business-commencement date
                    /// below, this date key is written even when empty.
                    /// </summary>
                    public String DateOFFormOrIncorp { get; set; }
                    public String DateofBusCommencement { set; get; }

                    /// <summary>
                    /// Same null-or-empty test as above: an empty DateofBusCommencement is dropped
                    /// rather than written as "".
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (String.IsNullOrEmpty(DateofBusCommencement))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    /// <summary>
                    /// StatusOrCompanyType and DomesticCompFlg are unconditional strings, written
                    /// as assigned.
                    /// </summary>
                    public String StatusOrCompanyType { get; set; }
                    public String DomesticCompFlg { get; set; }

                    #region Address
                    /// <summary>
                    /// Uses three kinds of test. Some strings are checked with
                    /// String.IsNullOrEmpty, some with Shared.IsValidText, and the numeric fields
                    /// are dropped when zero. Properties without a method are always written.
                    /// </summary>
                    public class AddressJSon
                    {
                        public String ResidenceNo { get; set; }
                        /// <summary>
                        /// Calls Shared.IsValidText with no null or empty guard of its own, so how
                        /// a null ResidenceNo is handled rests entirely on that helper's result.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                            { return true; } else { return false; }
                        }
                        public String ResidenceName { set; get; }
                        /// <summary>
                        /// Null or empty text is rejected before Shared.IsValidText is consulted,
                        /// so the helper only ever sees a non-empty value here. A non-empty value
                        /// is written only when the helper returns true.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (String.IsNullOrEmpty(ResidenceName))
                            {
                                return false;
                            }
                            else if (Shared.IsValidText(ResidenceName))
                            { return true; } else { return false; }
                        }
                        public String RoadOrStreet { set; get; }
                        /// <summary>
                        /// Same two-step test as ResidenceName: empty values are dropped first, and
                        /// the rest must then pass Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (String.IsNullOrEmpty(RoadOrStreet))
                            {
                                return false;
                            }
                            else if (Shared.IsValidText(RoadOrStreet))
                            { return true; } else { return false; }
                        }
                        public String LocalityOrArea { get; set; }
                        /// <summary>
                        /// Like ResidenceNo, this has no empty-string pre-check and relies only on
                        /// Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                            { return true; } else { return false; }
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no ShouldSerialize
                        /// method, so they are always emitted, empty or not.
                        /// </summary>
                        public String CityOrTownOrDistrict { get; set; }
                        public String StateCode { get; set; }
                        public String CountryCode { get; set; }
                        /// <summary>
                        /// An int defaults to 0, and the method below treats 0 as "not set". A new
                        /// AddressJSon therefore writes no PinCode until one is assigned.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Example: PinCode = 123456 makes this return true and the output contains
                        /// "PinCode":123456; PinCode = 0 returns false and the key is absent.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                            { return true; } else { return false; }
                        }
                        public String ZipCode { set; get; }

                        /// <summary>
                        /// PinCode and ZipCode are tested independently, so the output may contain
                        /// both, either or neither depending on what the caller sets.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        #region Phone
                        /// <summary>
                        /// Both members are longs with no conditions. When a Phone object exists,
                        /// both numbers are written, zeros included, and as numbers they carry no
                        /// leading zeros.
                        /// </summary>
                        public class PhoneJSon
                    {
                        public long STDcode { get; set; }
                        public long PhoneNo { get; set; }
                    }
                        #endregion

                        /// <summary>
                        /// Dropped when null, so addresses without a landline should leave Phone
                        /// unassigned rather than assigning an empty PhoneJSon, which would still
                        /// write both zero values.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// An int where 0 means absent: CountryCodeMobile = 0 removes the key, and
                        /// any other value is written.
                        /// </summary>
                        public int CountryCodeMobile { set; get; }

                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (CountryCodeMobile != 0)
                            { return true; } else { return false; }
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so an unset MobileNo is written as 0
                        /// instead of being omitted, unlike the secondary number fields.
                        /// </summary>
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The secondary country code is a long where the primary one is an int; it
                        /// is likewise omitted when 0.
                        /// </summary>
                        public long CountryCodeMobileNoSec { set; get; }

                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec != 0)
                            { return true; } else { return false; }
                        }
                        public long MobileNoSec { set; get; }

                        /// <summary>
                        /// MobileNoSec is dropped at 0 independently of CountryCodeMobileNoSec, so
                        /// one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec != 0)
                            { return true; } else { return false; }
                        }
                        /// <summary>
                        /// Always written; only the secondary address below is conditional.
                        /// </summary>
                        public String EmailAddress { get; set; }
                        public String EmailAddressSecondary { set; get; }

                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (String.IsNullOrEmpty(EmailAddressSecondary))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }

                    }
                    #endregion

                    #region AssesseeName
                    /// <summary>
                    /// SurNameOrOrgName is always written; OrgOldName appears only when non-empty.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public String SurNameOrOrgName { get; set; }
                        public String OrgOldName { set; get; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (String.IsNullOrEmpty(OrgOldName))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }
                    #endregion
                }
                #endregion

                #region FilingStatus
                /// <summary>
                /// Most members here are optional and are suppressed when null, empty or 0. Only
                /// ReturnFileSec, ResidentialStatus, FinancialStmtFlag, UnderLiquidation,
                /// FiiFpiFlag, Sec581AFlag, AsseseeRepFlg and StartUpDPIITFlag are written
                /// unconditionally.
                /// </summary>
                public class FilingStatusJSon
                {

                    /// <summary>
                    /// Not marked for null handling, so it follows the serializer settings when
                    /// unassigned.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    public long ReceiptNo { set; get; }
                    /// <summary>
                    /// A long defaults to 0, so an unset ReceiptNo is omitted; any non-zero number,
                    /// such as 1, is written.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }

                    public String OrigRetFiledDate { set; get; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (String.IsNullOrEmpty(OrigRetFiledDate))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String NoticeDateUnderSec { set; get; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (String.IsNullOrEmpty(NoticeDateUnderSec))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public String UniqueNumNoticeUs { set; get; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (String.IsNullOrEmpty(UniqueNumNoticeUs))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Unconditional string, written even when empty.
                    /// </summary>
                    public String ResidentialStatus { get; set; }
                    public String Section115BA { set; get; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (String.IsNullOrEmpty(Section115BA))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public String Section115BAAY { set; get; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (String.IsNullOrEmpty(Section115BAAY))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Like ReceiptNo, a zero ReceiptNo115BA is treated as absent and left out.
                    /// </summary>
                    public long ReceiptNo115BA { set; get; }

                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (ReceiptNo115BA != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    /// <summary>
                    /// A C# identifier cannot start with a digit, so the property is named
                    /// BAFormFiledDate and the attribute restores the JSON key
                    /// "115BAFormFiledDate".
                    /// </summary>
                    [JsonProperty("115BAFormFiledDate")]
                    public String BAFormFiledDate { get; set; }
                    /// <summary>
                    /// The method name follows the C# property name, not the JSON key; Newtonsoft
                    /// matches ShouldSerializeBAFormFiledDate to this property.
                    /// </summary>
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (String.IsNullOrEmpty(BAFormFiledDate))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    #region ReturnFileSec
                    /// <summary>
                    /// Holds a single int with no condition, so IncomeTaxSec is written even when
                    /// it is still 0.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Section115CurrAY, SectionCurrAY and Section115CurrAYDate each use the
                    /// null-or-empty test, and Section115CurrAYRecNo is dropped at 0. Each is
                    /// judged on its own, so any subset can appear.
                    /// </summary>
                    public String Section115CurrAY { set; get; }

                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (String.IsNullOrEmpty(Section115CurrAY))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String SectionCurrAY { set; get; }

                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (String.IsNullOrEmpty(SectionCurrAY))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String Section115CurrAYDate { set; get; }

                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (String.IsNullOrEmpty(Section115CurrAYDate))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long Section115CurrAYRecNo { set; get; }

                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (Section115CurrAYRecNo != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }

                    /// <summary>
                    /// Stored as a string, so the emptiness test applies; a value like "0" is
                    /// non-empty and is written.
                    /// </summary>
                    public String GrossReceipt { set; get; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (String.IsNullOrEmpty(GrossReceipt))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public String ResidentSec90 { set; get; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (String.IsNullOrEmpty(ResidentSec90))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String NRI_PE { set; get; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (String.IsNullOrEmpty(NRI_PE))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String NriSEPinIndia { set; get; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (String.IsNullOrEmpty(NriSEPinIndia))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long AggrPaymentTransac { set; get; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        if (AggrPaymentTransac != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }

                    public long NumberOfUsers { set; get; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        if (NumberOfUsers != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }

                    public String RegistratedLaw { set; get; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (String.IsNullOrEmpty(RegistratedLaw))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// FinancialStmtFlag has no condition and is always emitted.
                    /// </summary>
                    public String FinancialStmtFlag { get; set; }
                    public String IsIfsc { set; get; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (String.IsNullOrEmpty(IsIfsc))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// UnderLiquidation and FiiFpiFlag are unconditional, while the related
                    /// SebiRegnNo below is written only when non-empty.
                    /// </summary>
                    public String UnderLiquidation { get; set; }
                    public String FiiFpiFlag { get; set; }
                    public String SebiRegnNo { set; get; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (String.IsNullOrEmpty(SebiRegnNo))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Sec581AFlag and AsseseeRepFlg are always written. Nothing here links the
                    /// flag's value to whether AssesseeRep is set.
                    /// </summary>
                    public String Sec581AFlag { get; set; }
                    public String AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// Omitted entirely when null; when present, its members are written per the
                    /// rules in AssesseeRepJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// The flag itself is unconditional, while the recognition number, certificate
                    /// and Form 2 fields that follow are each omitted when null or empty.
                    /// </summary>
                    public String StartUpDPIITFlag { get; set; }
                    public String RecgnNumAllottedByDPIIT { set; get; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (String.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String InterMinisterialCertFlag { set; get; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (String.IsNullOrEmpty(InterMinisterialCertFlag))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String CertificationNumber { set; get; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (String.IsNullOrEmpty(CertificationNumber))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    public String Form2AccordPara5DPIITFlag { set; get; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (String.IsNullOrEmpty(Form2AccordPara5DPIITFlag))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public String DateOfFilingForm2 { set; get; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (String.IsNullOrEmpty(DateOfFilingForm2))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    #region AssesseeRep
                    /// <summary>
                    /// RepName, RepCapacity, RepAddress and RepPAN are always written once the
                    /// object exists; only RepAadhaar is dropped when null or empty.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public String RepName { get; set; }
                        public String RepCapacity { get; set; }
                        public String RepAddress { get; set; }
                        public String RepPAN { get; set; }
                        public String RepAadhaar { set; get; }

                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (String.IsNullOrEmpty(RepAadhaar))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }
                    #endregion
                }
                #endregion
            }
            #endregion

            #region PartA_GEN2For6
            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// LiableSec44AAflg and IncDclrdUs have no conditions and are always written.
                /// </summary>
                public String LiableSec44AAflg { get; set; }
                public String IncDclrdUs { get; set; }
                /// <summary>
                /// The three amount-related members are strings tested with String.IsNullOrEmpty,
                /// so they are left out unless the caller assigns non-empty text.
                /// </summary>
                public String TotalSalesExcOneCr { set; get; }

                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (String.IsNullOrEmpty(TotalSalesExcOneCr))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public String AgrOFAllAmtsRcvd { set; get; }

                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public String AgrOFAllPayMade { set; get; }

                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (String.IsNullOrEmpty(AgrOFAllPayMade))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                /// <summary>
                /// The remaining flags, LiableSec44ABflg, AuditedByAccountantFlg, LiableSec92Eflg
                /// and AccountAuditFlag, are unconditional, while the detail objects beside them
                /// are dropped when null.
                /// </summary>
                public String LiableSec44ABflg { get; set; }
                public String AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// Written only when assigned; a null AuditInfo produces no key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public String LiableSec92Eflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                public String AccountAuditFlag { get; set; }
                /// <summary>
                /// NullValueHandling.Ignore only skips null, so an empty list is still written as
                /// "AuditDetails":[]; leave the list null to omit the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// HoldingStatus has no attribute, so a null value is handled by the serializer
                /// settings rather than being dropped here.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }
                /// <summary>
                /// Like AuditDetails, BusOrganisation and KeyPersons vanish only when null; an
                /// assigned but empty list produces an empty JSON array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }
            }
            #endregion
        }
        #endregion
    }
    #endregion

}
