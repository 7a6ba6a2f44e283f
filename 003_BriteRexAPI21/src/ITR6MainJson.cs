/*
 * Defines the object tree that Json.NET reads and writes for an ITR-6 return, with nested classes
 * that mirror the nesting of the JSON objects. Serialization starts at ITR6MainJson, goes through
 * the ITR and ITR6 properties, and then into one property per form section or schedule. Two
 * Json.NET mechanisms decide which keys appear in the output. A JsonProperty attribute with
 * NullValueHandling.Ignore drops a property whose value is null. A public ShouldSerializeX method
 * returning false drops property X, and here that happens when a string is null or empty or a
 * number is zero. Properties with neither follow the serializer settings, which under Json.NET
 * defaults write nulls and zeros.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        /// <summary>
        /// Root property, written as the single "ITR" key, so the output has the shape {"ITR":
        /// {"ITR6": {...}}}; if it is null the form sections are never reached.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            public ITR6JSon ITR6 { get; set; }
            /// <summary>
            /// Holds every section of the return as a property named after its JSON key. Properties
            /// without an attribute, such as CreationInfo, PartA_GEN1, PARTA_PL, CorpScheduleBP,
            /// PartB_TTI and Verification, are written even when null under default settings. The
            /// attributed ones disappear from the output when left null.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// Stays in the output under default settings even when unset, so a caller that
                /// leaves it null gets "CreationInfo": null rather than a missing key.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// Ignore means a null section is left out entirely instead of being written as
                /// null; on reading, a missing key just leaves the property null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// Written as null when unset, unlike the optional manufacturing and trading
                /// sections around it.
                /// </summary>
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OL PARTA_OL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJSon ScheduleHP { get; set; }
                /// <summary>
                /// Written even when null under default settings, unlike the optional schedules on
                /// either side of it.
                /// </summary>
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
                /// The JSON key contains a hyphen, which a C# identifier cannot, so the attribute
                /// maps the underscore property name to "PartB-TI" in both directions.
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
                /// Final section of the object. Like the other unattributed sections, it is emitted
                /// as null if the caller never sets it.
                /// </summary>
                public VerificationJSon Verification { get; set; }
            }
            /// <summary>
            /// Plain string holder with no serialization conditions, so each of the six keys is
            /// always written, null or not.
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
            /// Identifies the form and its schema. Every value is kept as a string exactly as the
            /// caller supplies it, and nothing here checks the contents.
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
            /// General information for the return. Optional strings inside it are dropped by
            /// ShouldSerialize methods when null or empty, and optional numbers are dropped when
            /// zero.
            /// </summary>
            public class PartA_GEN1JSon
            {
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }
                
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    /// <summary>
                    /// No condition applies, so PAN is always written, even when null.
                    /// </summary>
                    public String PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Json.NET calls this by naming convention before writing CINissuedByMCA. For
                    /// example, "" and null both return false and the key is omitted, while " " (a
                    /// space) is not empty and is written. The method affects output only; reading
                    /// JSON ignores it.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(CINissuedByMCA))
                            return false;
                        else
                            return true;

                    }
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// Dates are kept as strings with no parsing or format checks here. This one is
                    /// always written, while the commencement date below is skipped when null or
                    /// empty.
                    /// </summary>
                    public String DateOFFormOrIncorp { get; set; }
                    public String DateofBusCommencement { get; set; }
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (string.IsNullOrEmpty(DateofBusCommencement))
                            return false;
                        else
                            return true;

                    }
                    public String StatusOrCompanyType { get; set; }
                    public String DomesticCompFlg { get; set; }
                    /// <summary>
                    /// Address block. Strings without a ShouldSerialize method (ResidenceNo,
                    /// LocalityOrArea, CityOrTownOrDistrict, StateCode, CountryCode, EmailAddress)
                    /// are always written. The rest are omitted on empty or zero.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else
                                return true;

                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else
                                return true;

                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Because this is a non-nullable Int32, an unset pin code reads as 0, and
                        /// 0 is the value the method below treats as absent. For example, 560001 is
                        /// written, but a default 0 leaves out the PinCode key.
                        /// </summary>
                        public Int32 PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A string that works alongside PinCode. The two are checked
                        /// independently, so both, either or neither may appear in the output.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// When Phone is null the whole phone object is skipped. When it is set,
                        /// both numeric fields inside it are written, including zeros.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public class PhoneJSon
                        {
                           
                            /// <summary>
                            /// These are numeric fields with no ShouldSerialize method, so a value
                            /// of 0 is written as 0. Because they are numbers, any leading zeros
                            /// the caller had in mind are lost.
                            /// </summary>
                            public Int64 STDcode { get; set; }
                 
                            public Int64 PhoneNo { get; set; }
                        }
                        /// <summary>
                        /// Zero stands for not given and drops the key, so a country code must be
                        /// set to a non-zero value to appear in the output.
                        /// </summary>
                        public Int32 CountryCodeMobile { get; set; }
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (this.CountryCodeMobile == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// No ShouldSerialize method exists for MobileNo, so it is written on every
                        /// serialization, as 0 when never set.
                        /// </summary>
                        public Int64 MobileNo { get; set; }

                        /// <summary>
                        /// Int64 here while CountryCodeMobile is Int32. Both are omitted at zero,
                        /// but each is decided on its own value.
                        /// </summary>
                        public Int64 CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (this.CountryCodeMobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Checked independently of CountryCodeMobileNoSec, so a secondary number
                        /// can be written without its country code and the reverse.
                        /// </summary>
                        public Int64 MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (this.MobileNoSec == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The primary email is always written, null included. Only the secondary
                        /// one is dropped when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Only OrgOldName is conditional. SurNameOrOrgName is written even when null.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public String SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(OrgOldName))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// Filing details. ReturnFileSec, ResidentialStatus, FinancialStmtFlag,
                /// UnderLiquidation, FiiFpiFlag, Sec581AFlag, AsseseeRepFlg and StartUpDPIITFlag
                /// have no conditions and always appear. The remaining strings and ReceiptNo are
                /// omitted when empty or zero.
                /// </summary>
                public class FilingStatusJSon
                {
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// Wraps a single integer so it serializes as a nested object, for example
                    /// {"ReturnFileSec": {"IncomeTaxSec": 139}}. Without the wrapper the integer
                    /// would be written as a bare number.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public Int32 IncomeTaxSec { get; set; }
                    }
                    /// <summary>
                    /// An unset receipt number is 0 and is left out. Any non-zero value, such as an
                    /// acknowledgement number, is written as a JSON number.
                    /// </summary>
                    public Int64 ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (this.ReceiptNo == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// This date and the notice fields below are independent optional strings. Each
                    /// is written only when it has at least one character.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }

                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (string.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (string.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Always written, null included, as are the flag strings that follow without a
                    /// ShouldSerialize method.
                    /// </summary>
                    public String ResidentialStatus { get; set; }

                    /// <summary>
                    /// Flags like this one are strings rather than bools, so whatever text the
                    /// caller sets is written as is. Leaving one null or "" is the way to omit it.
                    /// </summary>
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        if (string.IsNullOrEmpty(Section115BA))
                            return false;
                        else
                            return true;
                    }
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (string.IsNullOrEmpty(GrossReceipt))
                            return false;
                        else
                            return true;
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (string.IsNullOrEmpty(ResidentSec90))
                            return false;
                        else
                            return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(NRI_PE))
                            return false;
                        else
                            return true;
                    }
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (string.IsNullOrEmpty(RegistratedLaw))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Unconditional, so it appears in every serialization even when no value was
                    /// assigned.
                    /// </summary>
                    public String FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (string.IsNullOrEmpty(IsIfsc))
                            return false;
                        else
                            return true;
                    }
                    public String UnderLiquidation { get; set; }
                    public String FiiFpiFlag { get; set; }
                    /// <summary>
                    /// Skipped when null or empty, independently of FiiFpiFlag. The code itself
                    /// does not link the flag to the registration number.
                    /// </summary>
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo))
                            return false;
                        else
                            return true;
                    }
                    public String Sec581AFlag { get; set; }
                    /// <summary>
                    /// The flag is always written, while AssesseeRep is dropped when null. Nothing
                    /// in this class keeps the two in agreement, so the caller must set both
                    /// consistently.
                    /// </summary>
                    public String AsseseeRepFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// Inside a present representative object, every field except RepAadhaar is
                    /// written even when null. RepAadhaar is omitted when null or empty.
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
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// The four optional strings after this flag each have their own
                    /// ShouldSerialize method. Any subset of them may appear, whatever the flag
                    /// says.
                    /// </summary>
                    public String StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                            return false;
                        else
                            return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(InterMinisterialCertFlag))
                            return false;
                        else
                            return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(CertificationNumber))
                            return false;
                        else
                            return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (string.IsNullOrEmpty(Form2AccordPara5DPIITFlag))
                            return false;
                        else
                            return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (string.IsNullOrEmpty(DateOfFilingForm2))
                            return false;
                        else
                            return true;
                    }
                }
            }
            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// General information for the business. LiableSec44AAflg, IncDclrdUs,
                /// LiableSec44ABflg, AuditedByAccountantFlg, LiableSec92Eflg, AccountAuditFlag and
                /// HoldingStatus are always written. The other strings are dropped when null or
                /// empty, and the objects and lists are dropped when null.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public String IncDclrdUs { get; set; }
                /// <summary>
                /// Amounts and answers here are strings, so an empty string, not 0, is what omits
                /// them.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade))
                        return false;
                    else
                        return true;
                }
                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// Dropped entirely when null. When present, all of its fields are written except
                /// AudFrmName, which is skipped when null or empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public partial class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(AudFrmName))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// No condition applies, so a present AuditInfo always carries this key, null
                    /// included.
                    /// </summary>
                    public string AudFrmRegNo { get; set; }
                }
                public string LiableSec92Eflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                /// <summary>
                /// Holds only a date string. When the object is present the date is written, even
                /// as null.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                }
                public string AccountAuditFlag { get; set; }
                /// <summary>
                /// For lists, Ignore only drops a null reference. An empty list is still written as
                /// []. Leaving the property null is the way to omit the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// Written as null when unset, since it has no attribute, unlike the optional lists
                /// around it.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }
                /// <summary>
                /// Wrapper object around the business-nature list. A null NatOfBus drops the whole
                /// key, and a present NatOfBus with a null list serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }
                public class NatOfBusJson
                {
                    /// <summary>
                    /// A null list is omitted, but an empty list yields "NatureOfBusiness": []
                    /// inside NatOfBus.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    public class NatureOfBusinessJson
                    {
                        /// <summary>
                        /// Each entry always writes both Code and TradeName1, even when null,
                        /// because neither has a condition.
                        /// </summary>
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                    }
                }

            }
        }
    }
}
