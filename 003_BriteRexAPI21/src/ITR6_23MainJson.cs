/*
 * Defines the object tree that Json.NET turns into, or reads from, the ITR-6 return document. The
 * root holds an "ITR" object, and that object's "ITR6" object carries every part and schedule as a
 * property. Callers fill the nested objects and pass the root to Json.NET, which walks the tree
 * top down and checks each class's JsonProperty attributes and ShouldSerializeX methods to decide
 * which keys appear. NullValueHandling.Ignore drops an unset object or list. The paired
 * ShouldSerialize methods drop strings that are null or empty and numbers that are zero. A
 * property with neither mechanism is always written, as JSON null or 0 when unset.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        /// <summary>
        /// Root holder: serializing an ITR6_23MainJson yields a top-level object with a single
        /// "ITR" key. No null handling is set here, so an unset ITR is written as "ITR": null.
        /// </summary>
        public ITRJSon ITR { get; set; }
	    public partial class ITRJSon
	    {
            /// <summary>
            /// Carries the "ITR6" key inside "ITR". ITRJSon is partial, so the language lets other
            /// declarations of this class add members that end up in the same JSON object.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }
	        /// <summary>
	        /// Each property maps to a key of the same name in the "ITR6" object. Parts without a
	        /// NullValueHandling setting are written even when null, so a missing section appears
	        /// as "key": null. These include CreationInfo, Form_ITR6, both PartA_GEN parts,
	        /// PARTA_PL, PARTA_PLIndAS, CorpScheduleBP, PartB-TI and PartB_TTI. Every other part
	        /// disappears from the output when left null.
	        /// </summary>
	        public class ITR6JSon
	        {
	            public CreationInfoJSon CreationInfo { get; set; }
	            public Form_ITR6JSon Form_ITR6 { get; set; }
	            public PartA_GEN1JSon PartA_GEN1 { get; set; }
	            public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                /// <summary>
                /// Both balance-sheet properties, PARTA_BSFor6FrmAY13 and PARTA_BSIndAS, always
                /// emit a key. Whichever one a caller leaves unset still shows up as null next to
                /// the filled one.
                /// </summary>
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// The manufacturing and trading accounts each come in a plain and an IndAS
                /// variant, and each is dropped when null. A caller fills only the variant that
                /// applies and the other leaves no key. PARTA_PL and PARTA_PLIndAS are different:
                /// both are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                /// <summary>
                /// The property type PARTA_OL has the same name as the property. C# resolves this,
                /// and the JSON key is "PARTA_OL".
                /// </summary>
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
                public ScheduleVDAJson ScheduleVDA { get; set; }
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
                /// The JSON key "PartB-TI" contains a hyphen, which a C# identifier can't hold, so
                /// the attribute supplies the name. Renaming the property leaves the key unchanged.
                /// No NullValueHandling is given, so a null PartB_TI is written as null.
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
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification, like most schedules here, is left out of the output entirely when
                /// null. When reading, a document without it leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJSon Verification { get; set; }
	        }
	    

            /// <summary>
            /// Holds metadata about the producing software and the JSON itself. All six members are
            /// plain strings with no ShouldSerialize methods, so each is written, as null if unset.
            /// JSONCreationDate is a string, so its format is whatever the caller puts in.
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
            /// Identifies the form and its schema. FormName, AssessmentYear, SchemaVer and FormVer
            /// are copied to the output exactly as set, with no gate or transformation in this
            /// class.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            /// <summary>
            /// General information, split into the organisation's identity (OrgFirmInfo) and its
            /// filing status (FilingStatus). Both are written even when null.
            /// </summary>
            public class PartA_GEN1JSon
            {
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Json.NET looks for a public bool method named ShouldSerialize plus the
                    /// property name and calls it before writing that property; returning false
                    /// omits the key. Here a null or empty CIN produces no "CINissuedByMCA" key at
                    /// all, rather than "" or null. The optional strings below repeat the same
                    /// convention and the same null-or-empty test.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (String.IsNullOrEmpty(this.CINissuedByMCA))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Address has no NullValueHandling setting, so an organisation without an
                    /// address produces "Address": null.
                    /// </summary>
                    public AddressJSon Address { get; set; }
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// The business-commencement date is optional in the output. A value of "" or
                    /// null drops the key; any other text, even whitespace only, is written as
                    /// given, because String.IsNullOrEmpty does not treat whitespace as empty.
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (String.IsNullOrEmpty(this.DateofBusCommencement))
                            return false;
                        else
                            return true;
                    }
                    public string StatusOrCompanyType { get; set; }
                    public string DomesticCompFlg { get; set; }
                    /// <summary>
                    /// Name block: SurNameOrOrgName is always written, while OrgOldName is written
                    /// only when it has text.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (String.IsNullOrEmpty(this.OrgOldName))
                                return false;
                            else
                                return true;
                        }
                    }
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike the other address strings, ResidenceNo is gated only by
                        /// Shared.IsValidText. Whether the key appears, including for null or empty
                        /// values, depends entirely on that helper.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(this.ResidenceNo)) { return true; } else { return false; }
                        }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The null-or-empty test runs first, so Shared.IsValidText is only called
                        /// with non-empty text. The key is written only when both tests pass.
                        /// RoadOrStreet below follows the same two-step rule.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (String.IsNullOrEmpty(this.ResidenceName))
                            { return false; }
                            else if (Shared.IsValidText(this.ResidenceName)) { return true; } else { return false; }
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (String.IsNullOrEmpty(this.RoadOrStreet))
                            { return false; }
                            else if (Shared.IsValidText(this.RoadOrStreet)) { return true; } else { return false; }
                        }
                        /// <summary>
                        /// LocalityOrArea, like ResidenceNo, relies on Shared.IsValidText alone,
                        /// with no separate empty check.
                        /// </summary>
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(this.LocalityOrArea)) { return true; } else { return false; }
                        }
                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no gate and are
                        /// always written, as null when unset.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public Int32 PinCode { get; set; }
                        /// <summary>
                        /// PinCode is a non-nullable Int32, so "not set" can only be represented by
                        /// its default of 0. A value of 0 omits the key; any other value, for
                        /// example 1, is written as a number. Reading a document without "PinCode"
                        /// leaves it at 0, which is then written back as absent. ZipCode, a string,
                        /// is instead gated on null or empty.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode == 0)
                                return false;
                            else
                                return true;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(this.ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Phone is omitted as a whole when null. Once it is set, both STDcode and
                        /// PhoneNo are written, zeros included, because PhoneJSon has no gates.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        /// <summary>
                        /// The mobile country code follows the same zero-means-absent rule.
                        /// MobileNo itself has no ShouldSerialize method, so it is always written,
                        /// as 0 if never set.
                        /// </summary>
                        public Int32 CountryCodeMobile { get; set; }
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (this.CountryCodeMobile == 0)
                                return false;
                            else
                                return true;
                        }
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// The secondary number and its country code are gated separately. For
                        /// example, setting MobileNoSec but leaving CountryCodeMobileNoSec at 0
                        /// writes only "MobileNoSec".
                        /// </summary>
                        public Int64 CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (this.CountryCodeMobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        public Int64 MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (this.MobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// EmailAddress is always written; only the secondary address is dropped
                        /// when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (String.IsNullOrEmpty(this.EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                        public class PhoneJSon
                        {
                            public Int64 STDcode { get; set; }
                            public Int64 PhoneNo { get; set; }

                        }
                    }

                }
                
                /// <summary>
                /// Filing status. Optional strings here are dropped when null or empty, and the
                /// Int64 receipt and record numbers are dropped when 0. ReturnFileSec,
                /// ResidentialStatus, FinancialStmtFlag, UnderLiquidation, FiiFpiFlag, Sec581AFlag,
                /// AsseseeRepFlg and StartUpDPIITFlag have no gate and are always written.
                /// </summary>
                public class FilingStatusJSon
                {
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    
                    public class ReturnFileSecJSon
                    {
                        /// <summary>
                        /// IncomeTaxSec is a bare Int32 with no gate, so it is written even when 0.
                        /// It is nested inside ReturnFileSec, giving "ReturnFileSec":
                        /// {"IncomeTaxSec": n}.
                        /// </summary>
                        public Int32 IncomeTaxSec {get;set;}
                    }
                    /// <summary>
                    /// ReceiptNo is dropped at 0 and OrigRetFiledDate when empty. The two are gated
                    /// separately, so nothing here makes one depend on the other.
                    /// </summary>
                    public Int64 ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (this.ReceiptNo == 0)
                            return false;
                        else
                            return true;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (String.IsNullOrEmpty(this.OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (String.IsNullOrEmpty(this.NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (String.IsNullOrEmpty(this.UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no gate, so it is written even when null. The
                    /// Section115BA strings that follow are each dropped when null or empty.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (String.IsNullOrEmpty(this.Section115BA))
                            return false;
                        else
                            return true;
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (String.IsNullOrEmpty(this.Section115BAAY))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ReceiptNo115BA uses the zero-means-absent rule, so a real receipt number of
                    /// 0 cannot be emitted.
                    /// </summary>
                    public Int64 ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (this.ReceiptNo115BA == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The key "115BAFormFiledDate" starts with a digit, which no C# identifier may
                    /// do, so the property has a different name and the attribute supplies the real
                    /// key. ShouldSerializeBAFormFiledDate must match the property name, not the
                    /// key, for Json.NET to find it.
                    /// </summary>
                    [JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (String.IsNullOrEmpty(this.BAFormFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (String.IsNullOrEmpty(this.Section115CurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (String.IsNullOrEmpty(this.SectionCurrAY))
                            return false;
                        else
                            return true;
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (String.IsNullOrEmpty(this.Section115CurrAYDate))
                            return false;
                        else
                            return true;
                    }
                    public Int64 Section115CurrAYRecNo { get; set; }
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (this.Section115CurrAYRecNo == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// GrossReceipt is held as a string, so any amount is written as a JSON string,
                    /// not a number. Only null or "" suppress it.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (String.IsNullOrEmpty(this.GrossReceipt))
                            return false;
                        else
                            return true;
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (String.IsNullOrEmpty(this.ResidentSec90))
                            return false;
                        else
                            return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (String.IsNullOrEmpty(this.NRI_PE))
                            return false;
                        else
                            return true;
                    }

                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (String.IsNullOrEmpty(this.NriSEPinIndia))
                            return false;
                        else
                            return true;
                    }

                    public Int64 AggrPaymentTransac { get; set; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        if (this.AggrPaymentTransac == 0)
                            return false;
                        else
                            return true;
                    }

                    public Int64 NumberOfUsers { get; set; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        if (this.NumberOfUsers == 0)
                            return false;
                        else
                            return true;
                    }
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (String.IsNullOrEmpty(this.RegistratedLaw))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FinancialStmtFlag has no gate and is always written, unlike IsIfsc right
                    /// after it.
                    /// </summary>
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (String.IsNullOrEmpty(this.IsIfsc))
                            return false;
                        else
                            return true;
                    }
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (String.IsNullOrEmpty(this.SebiRegnNo))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Sec581AFlag and AsseseeRepFlg are written even when null.
                    /// </summary>
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// AssesseeRep is dropped when null regardless of AsseseeRepFlg; nothing here
                    /// ties the flag to whether the block is present.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        /// <summary>
                        /// In the representative block, name, capacity, address and PAN are always
                        /// written; only the Aadhaar number is optional.
                        /// </summary>
                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (String.IsNullOrEmpty(this.RepAadhaar))
                                return false;
                            else
                                return true;
                        }
                        
                    }
                    /// <summary>
                    /// StartUpDPIITFlag is always written. The recognition number, certification
                    /// fields and Form 2 details that follow are each dropped when null or empty,
                    /// whatever the flag's value.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (String.IsNullOrEmpty(this.RecgnNumAllottedByDPIIT))
                            return false;
                        else
                            return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (String.IsNullOrEmpty(this.InterMinisterialCertFlag))
                            return false;
                        else
                            return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (String.IsNullOrEmpty(this.CertificationNumber))
                            return false;
                        else
                            return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (String.IsNullOrEmpty(this.Form2AccordPara5DPIITFlag))
                            return false;
                        else
                            return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (String.IsNullOrEmpty(this.DateOfFilingForm2))
                            return false;
                        else
                            return true;
                    }
                }
            }
            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// Second general-information part. PartA_GEN2For6JSon is partial, so members
                /// declared here merge with any others declared for the same class into one JSON
                /// object. The flag strings LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg,
                /// AuditedByAccountantFlg, LiableSec92Eflg and AccountAuditFlag have no gate and
                /// are always written.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                /// <summary>
                /// The three turnover-related strings are optional. Each is omitted when null or
                /// empty and otherwise written exactly as set, as a string.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (String.IsNullOrEmpty(this.TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (String.IsNullOrEmpty(this.AgrOFAllAmtsRcvd))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (String.IsNullOrEmpty(this.AgrOFAllPayMade))
                        return false;
                    else
                        return true;
                }
                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// The audit sub-objects and lists are dropped only when null. An empty list is not
                /// null, so it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public string LiableSec92Eflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                public string AccountAuditFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// HoldingStatus has no null handling, so it is written as null when unset, whereas
                /// the BusOrganisation list below is omitted when null.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }

            }
        }
    }
}
