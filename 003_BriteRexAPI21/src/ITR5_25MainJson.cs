/*
 * Defines the object graph that Json.NET writes out as, or reads in from, an ITR-5 return. The
 * root holds ITR, which holds ITR5, which holds one property per form part or schedule, so the
 * output nests as {"ITR":{"ITR5":{...}}}. The classes shown have no logic of their own beyond what
 * the serializer calls. Whether an optional field appears is settled in one of two ways: a
 * NullValueHandling.Ignore attribute that drops a null reference, or a public ShouldSerializeX
 * method that Json.NET calls by name before writing property X. Those methods treat null or empty
 * strings and zero numbers as absent, and they only affect writing.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System.Security.Cryptography;

namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        /// <summary>
        /// Serializing this root yields an outermost "ITR" key that wraps the "ITR5" object.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// Its JSON key is "ITR5", the second level of nesting under "ITR".
            /// </summary>
            public ITR5Json ITR5 { get; set; }

            public partial class ITR5Json
            {
                /// <summary>
                /// CreationInfo carries no attribute, so under Json.NET's default
                /// NullValueHandling.Include a null value is written as null rather than dropped.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }

                public Form_ITR5Json Form_ITR5 { get; set; }

                /// <summary>
                /// PartA_GEN1 and PartA_GEN2 have no attribute, so both keys are always written.
                /// The field-level omission rules for PartA_GEN1 are in the nested classes below.
                /// </summary>
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_GEN2Json PartA_GEN2 { get; set; }

                /// <summary>
                /// PARTA_BS is unmarked and always written, while the ManufacturingAccount and
                /// TradingAccount around it are dropped when null.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }
                /// <summary>
                /// Attributed properties such as this one leave no key in the JSON when null, so a
                /// schedule that does not apply is simply not assigned. Assigning an empty instance
                /// instead writes it, for example as "ManufacturingAccount":{}, unless its own
                /// members are all suppressed.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingAccountJson ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingAccountJson TradingAccount { get; set; }
                public PARTA_PLJson PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// The unmarked schedules from CorpScheduleBP to ScheduleCFL are written even when
                /// null under default serializer settings. They then appear as a key with a null
                /// value rather than a missing key.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }
                public ScheduleDPMJson ScheduleDPM { get; set; }
                public ScheduleDOAJson ScheduleDOA { get; set; }
                public ScheduleDEPJson ScheduleDEP { get; set; }
                public ScheduleDCGJson ScheduleDCG { get; set; }
                public ScheduleESRJson ScheduleESR { get; set; }
                public ScheduleCGJson ScheduleCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleUDJson ITRScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJson Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80IACJSon Schedule80IAC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80LAJson Schedule80LA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJson Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJson Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJson Schedule80_IC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80PJson Schedule80P { get; set; }
                /// <summary>
                /// ScheduleVIA is the only unmarked property in this run of attributed deduction
                /// schedules, so it is written even when null.
                /// </summary>
                public ScheduleVIAJson ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJson ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115TDJson Schedule115TD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot. The attribute
                /// therefore maps the underscore name back to "PartB-TI": renaming the C# property
                /// does not change the output, but editing the attribute string does.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI has no attribute, so its JSON key is the property name itself, with an
                /// underscore, unlike the hyphenated PartB-TI key above.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification is dropped from the output when null, like the other attributed
                /// sections.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }

                /// <summary>
                /// Metadata block about the software and time that produced the JSON. None of these
                /// properties has a ShouldSerialize method or attribute, so each is written, and an
                /// unset string appears as null. Digest is only a string slot here; nothing in this
                /// class computes it.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    public string Digest { get; set; }
                    /// <summary>
                    /// Starts as "Delhi", so it is written with that value unless a caller
                    /// overwrites it. Deserializing JSON that lacks this key also leaves "Delhi" in
                    /// place, because Json.NET only sets the keys it finds.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";

                }
                /// <summary>
                /// Every property starts with a fixed literal, so a freshly created instance
                /// already serializes a complete form header. When JSON is read, any of these keys
                /// it contains replace the literals, and missing keys keep them.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    public string AssessmentYear { get; set; } = "2024";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }
                public partial class PartA_GEN1Json
                {
                    /// <summary>
                    /// OrgFirmInfo has no attribute, so the key is written even when the object is
                    /// null.
                    /// </summary>
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }

                    
                    /// <summary>
                    /// FilingStatus is likewise always written; the omission rules for the flags,
                    /// dates and numbers it groups sit on the properties inside FilingStatusJson.
                    /// </summary>
                    public FilingStatusJson FilingStatus { get; set; }


                    /// <summary>
                    /// PAN, Address, DateOFFormOrIncorp and StatusOrCompanyType are written
                    /// unconditionally. LLPINissuedByMCA, DateofBusCommencement and SubStatus pass
                    /// through ShouldSerialize checks that drop null or empty strings.
                    /// </summary>
                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }
                        public string PAN { get; set; }
                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by the name ShouldSerialize plus the property
                        /// name and calls it before writing LLPINissuedByMCA; returning false omits
                        /// the key entirely. For example, LLPINissuedByMCA = "" gives false and the
                        /// key is absent, the same output as null.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(LLPINissuedByMCA))
                                return false;
                            else
                                return true;
                        }
                        public AddressJson Address { get; set; }
                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// Same rule for DateofBusCommencement: an empty date string is never
                        /// written, only a non-empty one.
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if (string.IsNullOrEmpty(DateofBusCommencement))
                                return false;
                            else
                                return true;
                        }
                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }
                        /// <summary>
                        /// SubStatus is dropped when null or empty, while StatusOrCompanyType above
                        /// it has no such check and is always written.
                        /// </summary>
                        public bool ShouldSerializeSubStatus()
                        {
                            if (string.IsNullOrEmpty(SubStatus))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// SurNameOrOrgName is always written; OrgOldName only appears when it is
                        /// non-empty.
                        /// </summary>
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (string.IsNullOrEmpty(OrgOldName))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// Mixes three omission rules: some text fields are checked through
                        /// Shared.IsValidText, numeric fields are dropped at zero, and the Phone
                        /// object is dropped when null.
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            /// <summary>
                            /// No null or empty test comes before the call, so whether ResidenceNo
                            /// is written, including when it is null or empty, rests entirely on
                            /// the answer from Shared.IsValidText.
                            /// </summary>
                            public bool ShouldSerializeResidenceNo()
                            {
                                if (Shared.IsValidText(ResidenceNo))
                                    return true;
                                else 
                                    return false;
                            }
                            public string ResidenceName { get; set; }
                            /// <summary>
                            /// Empty strings are rejected before Shared.IsValidText is consulted,
                            /// so only a non-empty value that the helper accepts reaches the JSON.
                            /// For example, "" returns false at the first test and the helper is
                            /// never called.
                            /// </summary>
                            public bool ShouldSerializeResidenceName()
                            {
                                if (string.IsNullOrEmpty(ResidenceName))
                                    return false;
                                else if (Shared.IsValidText(ResidenceName))
                                    return true;
                                else
                                    return false;
                            }
                            public string RoadOrStreet { get; set; }
                            /// <summary>
                            /// Same two-step test as ResidenceName: the empty check comes first,
                            /// then Shared.IsValidText.
                            /// </summary>
                            public bool ShouldSerializeRoadOrStreet()
                            {
                                if (string.IsNullOrEmpty(RoadOrStreet))
                                    return false;
                                else if (Shared.IsValidText(RoadOrStreet))
                                    return true;
                                else
                                    return false;
                            }
                            public string LocalityOrArea { get; set; }
                            /// <summary>
                            /// Like ResidenceNo, the value goes straight to Shared.IsValidText
                            /// without a preceding empty check.
                            /// </summary>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                if (Shared.IsValidText(LocalityOrArea))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// CityOrTownOrDistrict, StateCode and CountryCode have no
                            /// ShouldSerialize method, so they are always written, as null when
                            /// unset.
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// PinCode is an int, so an unset value is 0, which
                            /// ShouldSerializePinCode treats as absent. A pin such as 110001 is
                            /// written; 0 never is, so a literal zero pin code cannot be emitted.
                            /// </summary>
                            public int PinCode { get; set; }
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// ZipCode is written only when non-empty, independently of PinCode;
                            /// both, either or neither can appear.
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
                            /// Phone is dropped when null. Inside it, STDcode and PhoneNo are longs
                            /// with no checks, so once Phone is assigned both are written, zeros
                            /// included.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }

                            public class PhoneJson
                            {
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }
                            /// <summary>
                            /// CountryCodeMobile and MobileNo are always written, even as 0, while
                            /// the secondary pair below is dropped at 0. Each secondary field is
                            /// checked on its own, so a non-zero MobileNoSec with a zero
                            /// CountryCodeMobileNoSec writes only the number.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                if (CountryCodeMobileNoSec != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long MobileNoSec { get; set; }
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (MobileNoSec != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// EmailAddress is always written; EmailAddressSecondary only when it
                            /// is non-empty.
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

                    }
                    public partial class FilingStatusJson
                    {
                        /// <summary>
                        /// ReturnFileSec has no attribute and is written even when null. Its own
                        /// fields carry the section, regime and notice details with their separate
                        /// omission checks.
                        /// </summary>
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        /// <summary>
                        /// From here on, most string fields follow one pattern: a ShouldSerialize
                        /// method returns false for null or empty. Such a flag therefore appears in
                        /// the JSON only once the caller assigns a non-empty value.
                        /// </summary>
                        public string BusinessTrustFlag { get; set; }
                        public bool ShouldSerializeBusinessTrustFlag()
                        {
                            if (string.IsNullOrEmpty(BusinessTrustFlag))
                                return false;
                            else
                                return true;
                        }
                        public string InvstmntFundRefrdSec115UB { get; set; }
                        public bool ShouldSerializeInvstmntFundRefrdSec115UB()
                        {
                            if (string.IsNullOrEmpty(InvstmntFundRefrdSec115UB))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ReceiptNo is a long, so its unset default of 0 means absent. ReceiptNo =
                        /// 0 drops the key, while any other value, negatives included, is written.
                        /// </summary>
                        public long ReceiptNo { get; set; }
                        public bool ShouldSerializeReceiptNo()
                        {
                            if (ReceiptNo == 0)
                                return false;
                            else
                                return true;
                        }
                        public string OrigRetFiledDate { get; set; }
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if (string.IsNullOrEmpty(OrigRetFiledDate))
                                return false;
                            else
                                return true;
                        }
                        public string ResidentialStatus { get; set; }
                        public bool ShouldSerializeResidentialStatus()
                        {
                            if (string.IsNullOrEmpty(ResidentialStatus))
                                return false;
                            else
                                return true;
                        }
                        public string ForeignExchangeFlag { get; set; }
                        public bool ShouldSerializeForeignExchangeFlag()
                        {
                            if (string.IsNullOrEmpty(ForeignExchangeFlag))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// StartUpDPIITFlag and RecgnNumAllottedByDPIIT are checked separately, so
                        /// the number can be written without the flag, or the flag without the
                        /// number.
                        /// </summary>
                        public string StartUpDPIITFlag { get; set; }
                        public bool ShouldSerializeStartUpDPIITFlag()
                        {
                            if (string.IsNullOrEmpty(StartUpDPIITFlag))
                                return false;
                            else
                                return true;
                        }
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

                        /// <summary>
                        /// ifMSME and RegNumMSMEDAct2006 are independent in the same way: each is
                        /// written only when it is itself non-empty.
                        /// </summary>
                        public string ifMSME { get; set; }
                        public bool ShouldSerializeifMSME()
                        {
                            if (string.IsNullOrEmpty(ifMSME))
                                return false;
                            else
                                return true;
                        }
                        public string RegNumMSMEDAct2006 { get; set; }
                        public bool ShouldSerializeRegNumMSMEDAct2006()
                        {
                            if (string.IsNullOrEmpty(RegNumMSMEDAct2006))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// NRI_PE, FiiFpiFlag and NriSEPinIndia each follow the same
                        /// empty-means-absent rule with no cross-checks between them.
                        /// </summary>
                        public string NRI_PE { get; set; }
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(NRI_PE))
                                return false;
                            else
                                return true;
                        }
                        public string FiiFpiFlag { get; set; }
                        public bool ShouldSerializeFiiFpiFlag()
                        {
                            if (string.IsNullOrEmpty(FiiFpiFlag))
                                return false;
                            else
                                return true;
                        }

                        public string NriSEPinIndia { get; set; }
                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (string.IsNullOrEmpty(NriSEPinIndia))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AggrPaymentTransac and NumberOfUsers use the same zero-means-absent rule
                        /// as ReceiptNo.
                        /// </summary>
                        public long AggrPaymentTransac { get; set; }
                        public bool ShouldSerializeAggrPaymentTransac()
                        {
                            if (AggrPaymentTransac == 0)
                                return false;
                            else
                                return true;
                        }
                        public long NumberOfUsers { get; set; }
                        public bool ShouldSerializeNumberOfUsers()
                        {
                            if (NumberOfUsers == 0)
                                return false;
                            else
                                return true;
                        }
                        public string SebiRegnNo { get; set; }
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(SebiRegnNo))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AsseseeRepFlg has no ShouldSerialize method, so it is always written,
                        /// while the AssesseeRep object next to it is left out when null. The flag
                        /// can therefore appear without its detail object.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }

                        /// <summary>
                        /// PartnerInFirmFlg is dropped when empty, and the PartnerInFirm object
                        /// further down is dropped when null; the two checks do not consult each
                        /// other.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }

                        public bool ShouldSerializePartnerInFirmFlg()
                        {
                            if (string.IsNullOrEmpty(PartnerInFirmFlg))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// HeldUnlistedEqShrPrYrFlg has no check and is always written; the detail
                        /// object after it is omitted when null.
                        /// </summary>
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        /// <summary>
                        /// OptingTaxation115BAEYes and OptingTaxation115BAENo are separate strings,
                        /// each dropped when empty. Nothing here prevents both, or neither, from
                        /// being set.
                        /// </summary>
                        public string OptingTaxation115BAEYes { get; set; }
                        public bool ShouldSerializeOptingTaxation115BAEYes()
                        {
                            if (string.IsNullOrEmpty(OptingTaxation115BAEYes))
                                return false;
                            else
                                return true;
                        }
                        public string OptingTaxation115BAENo { get; set; }
                        public bool ShouldSerializeOptingTaxation115BAENo()
                        {
                            if (string.IsNullOrEmpty(OptingTaxation115BAENo))
                                return false;
                            else
                                return true;
                        }                  
                        /// <summary>
                        /// The JSON key starts with a digit, which a C# identifier cannot, so the
                        /// property carries a Sec prefix and the attribute restores the key. The
                        /// ShouldSerialize method below must use the C# name
                        /// Sec115BAEReturnFiling_24_25, because Json.NET matches it by member name,
                        /// not by JSON key.
                        /// </summary>
                        [JsonProperty("115BAEReturnFiling_24_25")]
                        public string Sec115BAEReturnFiling_24_25 { get; set; }
                        public bool ShouldSerializeSec115BAEReturnFiling_24_25()
                        {
                            if (string.IsNullOrEmpty(Sec115BAEReturnFiling_24_25))
                                return false;
                            else
                                return true;
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        public string OptOutNewTaxRegime { get; set; }
                        public bool ShouldSerializeOptOutNewTaxRegime()
                        {
                            if (string.IsNullOrEmpty(OptOutNewTaxRegime))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Form10IEADate and Form10IEAAckNo, like the Form10IFA pair below, are
                        /// checked separately. A date may therefore be written without its
                        /// acknowledgement number, or the reverse.
                        /// </summary>
                        public string Form10IEADate { get; set; }
                        public bool ShouldSerializeForm10IEADate()
                        {
                            if (string.IsNullOrEmpty(Form10IEADate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// An acknowledgement number of 0 is treated as absent and left out; any
                        /// non-zero value is written.
                        /// </summary>
                        public long Form10IEAAckNo { get; set; }
                        public bool ShouldSerializeForm10IEAAckNo()
                        {
                            if (Form10IEAAckNo != 0)
                                return true;
                            else
                                return false;
                        }

                        public string Form10IFADate { get; set; }
                        public bool ShouldSerializeForm10IFADate()
                        {
                            if (string.IsNullOrEmpty(Form10IFADate))
                                return false;
                            else
                                return true;
                        }
                        public long Form10IFAAckNo { get; set; }
                        public bool ShouldSerializeForm10IFAAckNo()
                        {
                            if (Form10IFAAckNo != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// LEIDtls is dropped when null; no flag property here controls it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public LEIDtlsJSon LEIDtls { get; set; }
                        /// <summary>
                        /// ItrFilingDueDate is a plain string with the usual empty-means-absent
                        /// check; no date format is enforced here.
                        /// </summary>
                        public string ItrFilingDueDate { get; set; }
                        public bool ShouldSerializeItrFilingDueDate()
                        {
                            if (string.IsNullOrEmpty(ItrFilingDueDate))
                                return false;
                            else
                                return true;
                        }

                        public partial class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec has no ShouldSerialize method, so it is written even
                            /// when 0, unlike the other numeric fields in this class.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (string.IsNullOrEmpty(NewTaxRegime))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// OptingNewTaxRegime is an int where 0 means absent. Values such as 1
                            /// or 2 are written as given, with no range check here.
                            /// </summary>
                            public int OptingNewTaxRegime { get; set; }
                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (OptingNewTaxRegime != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// Section115BADAY, Form10IFDate and Form10IFAckNo are each tested on
                            /// their own, so any subset of them can reach the JSON.
                            /// </summary>
                            public string Section115BADAY { get; set; }
                            public bool ShouldSerializeSection115BADAY()
                            {
                                if (string.IsNullOrEmpty(Section115BADAY))
                                    return false;
                                else
                                    return true;
                            }
                            public string Form10IFDate { get; set; }
                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (string.IsNullOrEmpty(Form10IFDate))
                                    return false;
                                else
                                    return true;
                            }
                            public long Form10IFAckNo { get; set; }
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (Form10IFAckNo != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// NoticeNo and NoticeDate are independent: a notice number can be
                            /// written without its date.
                            /// </summary>
                            public string NoticeNo { get; set; }
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (string.IsNullOrEmpty(NoticeNo))
                                    return false;
                                else
                                    return true;
                            }
                            public string NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (string.IsNullOrEmpty(NoticeDate))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Uses NullValueHandling.Ignore instead of a ShouldSerialize method,
                            /// so only null is dropped. An empty string is still written as "",
                            /// whereas the sibling strings with ShouldSerialize methods drop it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string OptOutNewTaxRegime_Method { get; set; }
                            /// <summary>
                            /// Same null-only rule as OptOutNewTaxRegime_Method: "" is written,
                            /// null is not.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
                            public string Form10IEADate_AY24_25 { get; set; }
                            public bool ShouldSerializeForm10IEADate_AY24_25()
                            {
                                if (string.IsNullOrEmpty(Form10IEADate_AY24_25))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// The acknowledgement number is dropped at 0, independently of
                            /// Form10IEADate_AY24_25 above.
                            /// </summary>
                            public long Form10IEAAckNo_AY24_25 { get; set; }
                            public bool ShouldSerializeForm10IEAAckNo_AY24_25()
                            {
                                if (Form10IEAAckNo_AY24_25 != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// Yes_ContOptOutNewTaxReg, No_OptOutNewTaxReg and NA_OptOutNewTaxReg
                            /// are three independent strings, each dropped when empty. The class
                            /// does not enforce that only one is set.
                            /// </summary>
                            public string Yes_ContOptOutNewTaxReg { get; set; }
                            public bool ShouldSerializeYes_ContOptOutNewTaxReg()
                            {
                                if (string.IsNullOrEmpty(Yes_ContOptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }
                            public string No_OptOutNewTaxReg { get; set; }
                            public bool ShouldSerializeNo_OptOutNewTaxReg()
                            {
                                if (string.IsNullOrEmpty(No_OptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }
                            public string NA_OptOutNewTaxReg { get; set; }
                            public bool ShouldSerializeNA_OptOutNewTaxReg()
                            {
                                if (string.IsNullOrEmpty(NA_OptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Unlike the Form10IEADate on FilingStatusJson, this property has no
                            /// ShouldSerialize method or attribute, so it is written on every
                            /// serialization. An empty string appears as "", and null follows the
                            /// serializer's null setting.
                            /// </summary>
                            public string Form10IEADate { get; set; }
                        }
                    }
                }
            }
        }
    }
}
