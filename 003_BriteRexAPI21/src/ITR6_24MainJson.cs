/*
 * Defines the nested object tree that Newtonsoft.Json converts to and from the ITR-6 return JSON,
 * with the key path ITR → ITR6 → sections. ITR6JSon holds one property per form section or
 * schedule, and PartA_GEN1JSon spells out the organisation details and filing status in full.
 * Nothing here computes values. What reaches the output is shaped in three ways:
 * NullValueHandling.Ignore drops optional sections that are null, ShouldSerializeX methods that
 * Newtonsoft calls for each property drop empty strings and zero numbers, and JsonProperty names
 * supply keys that cannot be C# identifiers. Callers fill the tree, assigning nested objects
 * first, then hand the root object to the serializer.
 */
namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        /// <summary>
        /// Root wrapper, so the serialized document takes the shape {"ITR":{"ITR6":{...}}}. The
        /// JSON key comes from this property name, not from the nested class name.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            /// <summary>
            /// Single child of ITR. Every section of the return hangs off this object, so a null
            /// here leaves the ITR object with no form content.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }
            /// <summary>
            /// Section container. Most sections carry NullValueHandling.Ignore, so a section left
            /// null is dropped from the output. Assigning an empty instance instead writes that
            /// section as an object.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// CreationInfo and Form_ITR6, like PartA_GEN1, PartA_GEN2For6, the two
                /// balance-sheet parts, PARTA_PL, PARTA_PLIndAS, CorpScheduleBP and PartB_TTI,
                /// carry no per-property null handling. Whether a null one is written as null
                /// therefore depends on the serializer settings in use.
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// Ignore applies only when the property is null. It does not look inside the
                /// object, so an assigned ManufacturingAccount with no data is still emitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// PARTA_PL sits between the null-ignored accounts but has no attribute of its own,
                /// so it follows the serializer defaults for null.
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
                public ScheduleVDAJson ScheduleVDA { get; set; }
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
                public Schedule80GGCJSon Schedule80GGC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80IACJSon Schedule80IAC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80LAJson Schedule80LA { get; set; }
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
                public Schedule115TDJson Schedule115TD { get; set; }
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
                /// The schema key "PartB-TI" contains a hyphen, which no C# identifier can hold, so
                /// the attribute maps it to PartB_TI. Renaming the property leaves the JSON key
                /// unchanged.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI keeps its C# name as the key because it has no JsonProperty attribute.
                /// </summary>
                public PartB_TTIJSon PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJSon ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification is null-ignored like the schedules, so a return built without it
                /// simply lacks the key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public VerificationJSon Verification { get; set; }
            }

            /// <summary>
            /// All six members are plain strings with no ShouldSerialize methods. An empty string
            /// is written as "" rather than omitted.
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
            /// Form identification strings are written exactly as set. Nothing here checks them
            /// against the year or schema.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            public partial class PartA_GEN1JSon
            {
                /// <summary>
                /// The JSON key is "OrgFirmInfo", from this property name, even though the nested
                /// class is spelled OrgfirmInfoJSon. Only the property name affects output.
                /// </summary>
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                /// <summary>
                /// FilingStatus has no null-ignore attribute, unlike the optional schedules above.
                /// </summary>
                public FilingStatusJSon FilingStatus { get; set; }
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Newtonsoft looks for a public bool method named ShouldSerialize plus the
                    /// property name and skips the key when it returns false. Here null and "" both
                    /// return false. A string of spaces passes, because IsNullOrEmpty does not
                    /// trim.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {

                        if (string.IsNullOrEmpty(this.CINissuedByMCA))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// Address carries no null-ignore attribute, so a null address follows the
                    /// serializer defaults rather than being dropped.
                    /// </summary>
                    public AddressJSon Address { get; set; }
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    /// <summary>
                    /// Same pattern as CINissuedByMCA: the commencement date key appears only when
                    /// the string is non-empty. DateOFFormOrIncorp above has no such method and is
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeDateofBusCommencement()
                    {

                        if (string.IsNullOrEmpty(this.DateofBusCommencement))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// StatusOrCompanyType and DomesticCompFlg have no ShouldSerialize methods, so
                    /// their keys appear whenever OrgFirmInfo is serialized.
                    /// </summary>
                    public string StatusOrCompanyType { get; set; }
                    public string DomesticCompFlg { get; set; }
                    /// <summary>
                    /// Mixes strings with int and long fields. The numeric fields cannot be null,
                    /// so their ShouldSerialize methods treat the default 0 as "not given" and test
                    /// for != 0.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike ResidenceName, this has no empty check of its own. Whether a null
                        /// or empty ResidenceNo is written depends entirely on what
                        /// Shared.IsValidText returns for it.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(this.ResidenceNo))
                                return true;

                            return false;
                        }

                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// The empty check runs first, so Shared.IsValidText is only called with a
                        /// non-empty string. The key is written only when both tests pass.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(this.ResidenceName))
                                return false;
                            else if (Shared.IsValidText(this.ResidenceName))
                                return true;
                            return false;
                        }

                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same two-step test as ResidenceName: null or "" returns false without
                        /// calling Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if(string.IsNullOrEmpty(this.RoadOrStreet))
                                return false;
                            else if (Shared.IsValidText(this.RoadOrStreet))
                                return true;
                            return false;
                        }
                        public string LocalityOrArea { get; set; }
                        /// <summary>
                        /// Follows the ResidenceNo form: a single call to Shared.IsValidText with
                        /// no empty check before it.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(this.LocalityOrArea))
                                return true;

                            return false;
                        }

                        /// <summary>
                        /// CityOrTownOrDistrict, StateCode and CountryCode have no ShouldSerialize
                        /// methods. They are written whenever the address is, and a null follows
                        /// the serializer settings.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Declared as int, so an unset pin code reads as 0 rather than null.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// Worked case: PinCode left unset is 0, the method returns false and the
                        /// key is omitted. PinCode set to 123456 returns true and is written. A
                        /// negative value also passes, since the test is only != 0.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (this.PinCode != 0)
                                return true;

                            return false;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// A null or empty ZipCode is left out, so an address can carry PinCode,
                        /// ZipCode, both or neither, depending on which are filled.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(this.ZipCode))
                                return false;

                            return true;
                        }
                        /// <summary>
                        /// A null Phone is omitted entirely. Once a PhoneJSon is assigned, both
                        /// STDcode and PhoneNo are written, including zeros, because PhoneJSon has
                        /// no ShouldSerialize methods.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                        public int CountryCodeMobile { get; set; }
                        /// <summary>
                        /// The mobile country code is written only when nonzero. An unset 0 drops
                        /// the key while MobileNo below is still written.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            if (this.CountryCodeMobile != 0)
                                return true;

                            return false;
                        }
                        /// <summary>
                        /// MobileNo has no ShouldSerialize method, so a 0 here appears in the
                        /// output as 0.
                        /// </summary>
                        public long MobileNo { get; set; }
                        public long CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary mobile's country code and number each have their own
                        /// nonzero test. Setting one and leaving the other at 0 writes just the one
                        /// that is set.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (this.CountryCodeMobileNoSec != 0)
                                return true;

                            return false;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (this.MobileNoSec != 0)
                                return true;

                            return false;
                        }
                        /// <summary>
                        /// EmailAddress is always written. Only the secondary address below is
                        /// dropped when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(this.EmailAddressSecondary))
                                return false;

                            return true;
                        }
                    }
                    /// <summary>
                    /// SurNameOrOrgName has no ShouldSerialize method and is always written.
                    /// OrgOldName appears only when non-empty.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(this.OrgOldName))
                                return false;

                            return true;
                        }
                    }
                }
                public partial class FilingStatusJSon
                {
                    /// <summary>
                    /// ReturnFileSec has no null-ignore attribute or ShouldSerialize method, so it
                    /// is emitted under the serializer defaults.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    public long ReceiptNo { get; set; }
                    /// <summary>
                    /// ReceiptNo is long, so 0L stands for "no receipt". Any nonzero value,
                    /// including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (this.ReceiptNo != 0L)
                            return true;

                        return false;
                    }
                    /// <summary>
                    /// Dates here are plain strings. Nothing in this class parses or checks their
                    /// format, and an empty string is simply omitted.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(this.OrigRetFiledDate))
                            return false;

                        return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {

                        if (string.IsNullOrEmpty(this.NoticeDateUnderSec))
                            return false;

                        return true;
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (string.IsNullOrEmpty(this.UniqueNumNoticeUs))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// ResidentialStatus has no ShouldSerialize method and is always written,
                    /// unlike the surrounding optional fields.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    public string Section115BA { get; set; }
                    /// <summary>
                    /// Section115BA, Section115BAAY, ReceiptNo115BA and BAFormFiledDate are each
                    /// tested independently. Filling only some of them writes only those keys, and
                    /// no rule here ties them together.
                    /// </summary>
                    public bool ShouldSerializeSection115BA()
                    {
                        if (string.IsNullOrEmpty(this.Section115BA))
                            return false;

                        return true;
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        if (string.IsNullOrEmpty(this.Section115BAAY))
                            return false;

                        return true;
                    }
                    public long ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        if (this.ReceiptNo115BA != 0L)
                            return true;

                        return false;
                    }
                    /// <summary>
                    /// The schema key starts with a digit, which a C# identifier cannot, so the
                    /// attribute maps "115BAFormFiledDate" onto BAFormFiledDate.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty("115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    /// <summary>
                    /// Newtonsoft matches this method by the C# property name BAFormFiledDate, not
                    /// by the JSON key. It must keep that name for the empty-date check to take
                    /// effect.
                    /// </summary>
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        if (string.IsNullOrEmpty(this.BAFormFiledDate))
                            return false;

                        return true;
                    }
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        if (string.IsNullOrEmpty(this.Section115CurrAY))
                            return false;

                        return true;
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        if (string.IsNullOrEmpty(this.SectionCurrAY))
                            return false;

                        return true;
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        if (string.IsNullOrEmpty(this.Section115CurrAYDate))
                            return false;

                        return true;
                    }
                    public long Section115CurrAYRecNo { get; set; }
                    /// <summary>
                    /// The receipt number for the current-year option is a long tested against 0L,
                    /// so an unset value is left out like the other receipt numbers.
                    /// </summary>
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        if (this.Section115CurrAYRecNo != 0L)
                            return true;

                        return false;
                    }
                    public string GrossReceipt { get; set; }
                    /// <summary>
                    /// GrossReceipt is held as a string, so its emptiness, not a numeric value,
                    /// decides whether it is written.
                    /// </summary>
                    public bool ShouldSerializeGrossReceipt()
                    {
                        if (string.IsNullOrEmpty(this.GrossReceipt))
                            return false;

                        return true;
                    }
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        if (string.IsNullOrEmpty(this.ResidentSec90))
                            return false;

                        return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(this.NRI_PE))
                            return false;

                        return true;
                    }
                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (string.IsNullOrEmpty(this.NriSEPinIndia))
                            return false;

                        return true;
                    }
                    public long AggrPaymentTransac { get; set; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        if (this.AggrPaymentTransac != 0L)
                            return true;

                        return false;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        if (this.NumberOfUsers != 0L)
                            return true;

                        return false;
                    }
                    /// <summary>
                    /// RegistratedLaw, ActDesc, ActRegNo and ActRegDate are independent optional
                    /// strings. Each is dropped when null or empty, with no check that they appear
                    /// together.
                    /// </summary>
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        if (string.IsNullOrEmpty(this.RegistratedLaw))
                            return false;

                        return true;
                    }
                    public string ActDesc { get; set; }
                    public bool ShouldSerializeActDesc()
                    {
                        if (string.IsNullOrEmpty(this.ActDesc))
                            return false;

                        return true;
                    }
                    public string ActRegNo { get; set; }
                    public bool ShouldSerializeActRegNo()
                    {
                        if (string.IsNullOrEmpty(this.ActRegNo))
                            return false;

                        return true;
                    }
                    public string ActRegDate { get; set; }
                    public bool ShouldSerializeActRegDate()
                    {
                        if (string.IsNullOrEmpty(this.ActRegDate))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// FinancialStmtFlag has no ShouldSerialize method, so it is written on every
                    /// serialization, unlike IsIfsc next to it.
                    /// </summary>
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        if (string.IsNullOrEmpty(this.IsIfsc))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// UnderLiquidation and FiiFpiFlag are always written. SebiRegnNo is dropped
                    /// when null or empty, whatever FiiFpiFlag holds.
                    /// </summary>
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(this.SebiRegnNo))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// Sec581AFlag and AsseseeRepFlg are always written.
                    /// </summary>
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    /// <summary>
                    /// AssesseeRep is omitted when null. Nothing in this class links its presence
                    /// to AsseseeRepFlg, so the caller decides whether to assign it.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public partial class AssesseeRepJson
                    {
                        /// <summary>
                        /// None of the five representative fields has a ShouldSerialize method.
                        /// When AssesseeRep is assigned, all five keys appear even if some are
                        /// empty.
                        /// </summary>
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                    }
                    /// <summary>
                    /// StartUpDPIITFlag is always written. The recognition number, certificate
                    /// flags, certificate number and Form 2 date that follow are each dropped when
                    /// empty.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(this.RecgnNumAllottedByDPIIT))
                            return false;

                        return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(this.InterMinisterialCertFlag))
                            return false;

                        return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(this.CertificationNumber))
                            return false;

                        return true;
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        if (string.IsNullOrEmpty(this.Form2AccordPara5DPIITFlag))
                            return false;

                        return true;
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        if (string.IsNullOrEmpty(this.DateOfFilingForm2))
                            return false;

                        return true;
                    }
                    public string ItrFilingDueDate { get; set; }
                    /// <summary>
                    /// The due-date string follows the same rule: left out when null or empty,
                    /// otherwise written as given.
                    /// </summary>
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        if (string.IsNullOrEmpty(this.ItrFilingDueDate))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// LEIDtls has no null-ignore attribute. When it is assigned but both inner
                    /// strings are empty, both inner checks return false and it serializes as an
                    /// empty object {}.
                    /// </summary>
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(this.LEINumber))
                                return false;

                            return true;
                        }
                        public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(this.ValidUptoDate))
                                return false;

                            return true;
                        }
                    }
                    /// <summary>
                    /// The method name must match the property's casing exactly, ShouldSerialize
                    /// plus "ifMSME", for Newtonsoft to pick it up.
                    /// </summary>
                    public string ifMSME { get; set; }
                    public bool ShouldSerializeifMSME()
                    {
                        if (string.IsNullOrEmpty(this.ifMSME))
                            return false;

                        return true;
                    }
                    /// <summary>
                    /// RegNumMSMEDAct2006 is tested on its own and is not tied to ifMSME, so a
                    /// registration number can be written even when ifMSME is empty.
                    /// </summary>
                    public string RegNumMSMEDAct2006 { get; set; }
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (string.IsNullOrEmpty(this.RegNumMSMEDAct2006))
                            return false;

                        return true;
                    }
                    public string Cndnfor44AB { get; set; }
                    /// <summary>
                    /// The last optional field: Cndnfor44AB is written only when it holds a
                    /// non-empty string.
                    /// </summary>
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (string.IsNullOrEmpty(this.Cndnfor44AB))
                            return false;

                        return true;
                    }
                }
            }
        }
    }
}
