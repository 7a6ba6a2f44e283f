/*
 * Models an ITR-5 return as a tree of plain classes that Json.NET turns into JSON and reads back.
 * The root holds ITR, ITR holds ITR5, and the properties of ITR5 are the form's parts and
 * schedules, each a nested class. Three tools shape the output. JsonProperty supplies keys that
 * are not valid C# identifiers, such as "PartB-ATI". NullValueHandling.Ignore drops sections left
 * null. ShouldSerializeX methods, which Json.NET finds by name and calls before writing property
 * X, drop empty strings and zero numbers, so unset values vanish instead of appearing as "" or 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        /// <summary>
        /// The single ITR property gives the outer {"ITR": {...}} nesting. With no JsonProperty
        /// attribute, the C# property name is the JSON key, so renaming it changes the output
        /// format.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// This is the second level of nesting, and its key "ITR5" again comes straight from
            /// the property name.
            /// </summary>
            public ITR5Json ITR5 { get; set; }

            public partial class ITR5Json
            {
                /// <summary>
                /// This has no attribute, so a null CreationInfo is still written, as JSON null
                /// under Json.NET's default settings. The same holds for every other section below
                /// that has no NullValueHandling.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// The defaults inside Form_ITR5Json only take effect once an instance is assigned
                /// here. A null property is written as null rather than with those defaults.
                /// </summary>
                public Form_ITR5Json Form_ITR5 { get; set; }
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public PartA_GEN2Json PartA_GEN2 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The explicit name is needed because the key has a hyphen, which a C# identifier
                /// cannot contain. Setting NullValueHandling.Ignore here means a return without
                /// this part simply lacks the key.
                /// </summary>
                [JsonProperty("PartB-ATI", NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// PARTA_BS and the accounts that follow are written even when null. Marked
                /// sections such as PARTA_QD disappear entirely when null, so which sections are
                /// optional is set only by these attributes.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }
                public ManufacturingAccountJson ManufacturingAccount { get; set; }
                public TradingAccountJson TradingAccount { get; set; }
                public PARTA_PLJson PARTA_PL { get; set; }
                public PARTA_OIJSon PARTA_OI { get; set; }
                /// <summary>
                /// When null, the PARTA_QD key is left out of the output completely, rather than
                /// written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// The schedules from CorpScheduleBP to ScheduleCG carry no attribute, so they
                /// always appear in the output, null or not.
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
                /// <summary>
                /// The three loss schedules, CYLA, BFLA and CFL, are unmarked and so always
                /// written, unlike the optional schedules around them.
                /// </summary>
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
                /// ScheduleVIA is the only unmarked member in the run of schedules from Schedule80G
                /// to ScheduleGST, so it alone is written as null when unset.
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
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The attribute only renames the property to the hyphenated key. Because it sets
                /// no NullValueHandling, a null PartB_TI is still written, unlike PartB_ATI above.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// Unmarked, so this is written whether or not it is set.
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
                /// Verification is left out when null, like the optional tax schedules before it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }

                /// <summary>
                /// Every field here is a plain string with no condition, so all six keys are always
                /// written, null ones included. IntermediaryCity is set at construction, so it
                /// appears as "Delhi" unless overwritten. On deserialization it keeps that value
                /// when the incoming JSON lacks the key.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    /// <summary>
                    /// The value is written exactly as assigned. Nothing in these classes computes
                    /// or checks it.
                    /// </summary>
                    public string Digest { get; set; }
                    public string IntermediaryCity { get; set; } = "Delhi";
                }

                /// <summary>
                /// The property initializers fill the form header, so a new instance already
                /// serializes with form name, description, assessment year and both version
                /// strings. None of them is conditional, so all five keys are always present.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    /// <summary>
                    /// This is a string, so it serializes as "2021" in quotes, not as a JSON
                    /// number.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }

                /// <summary>
                /// Groups the organisation's identity and address with its filing status. Both are
                /// unmarked, so they are written as null when unset.
                /// </summary>
                public class PartA_GEN1Json
                {
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    public FilingStatusJson FilingStatus { get; set; }

                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }
                        public string PAN { get; set; }
                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// Json.NET calls this method by convention, as ShouldSerialize plus the
                        /// property name, before writing LLPINissuedByMCA; returning false omits
                        /// the key. Null and "" are both dropped, so the key is either absent or
                        /// carries text. Renaming the property without renaming this method
                        /// silently turns the check off.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(LLPINissuedByMCA))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Address has no condition, so a null Address is written as null.
                        /// </summary>
                        public AddressJson Address { get; set; }
                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// The date stays a string and is passed through unparsed. It is omitted
                        /// when null or "", the same rule as LLPINissuedByMCA.
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if (string.IsNullOrEmpty(DateofBusCommencement))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// StatusOrCompanyType has no ShouldSerialize method, so it is always
                        /// written. Only its SubStatus companion is optional.
                        /// </summary>
                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }
                        /// <summary>
                        /// An unset SubStatus (null or "") is dropped.
                        /// </summary>
                        public bool ShouldSerializeSubStatus()
                        {
                            if (string.IsNullOrEmpty(SubStatus))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// SurNameOrOrgName is always written. OrgOldName appears only when it has
                        /// text.
                        /// </summary>
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            /// <summary>
                            /// For example, OrgOldName = "" leaves the key out. OrgOldName = "X"
                            /// writes it.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (string.IsNullOrEmpty(OrgOldName))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Address fields follow three patterns: some are unconditional strings,
                        /// some are dropped when empty, and some depend on Shared.IsValidText.
                        /// Numbers use 0 to mean "not given".
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            /// <summary>
                            /// Whether ResidenceNo is written depends only on what
                            /// Shared.IsValidText returns for it; a false result omits the key.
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
                            /// An empty value is dropped before Shared.IsValidText is called, so
                            /// the helper is only ever asked about non-empty text. A non-empty
                            /// value it rejects is also omitted.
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
                            /// This follows the same two-step test as ResidenceName: drop if empty,
                            /// otherwise write only if Shared.IsValidText accepts the value.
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
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                // Like ResidenceNo, this relies on Shared.IsValidText alone, with
                                // no empty-string check first.
                                if (Shared.IsValidText(LocalityOrArea))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// City, state code and country code have no conditions. They are
                            /// always written, as null when unset under Json.NET defaults.
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode{ get; set; }
                            /// <summary>
                            /// An int cannot be null, so 0 stands for "no PIN". Any leading zero of
                            /// a code would be lost, because this is stored as a number.
                            /// </summary>
                            public int PinCode { get; set; }
                            /// <summary>
                            /// For example, PinCode = 0 omits the key. PinCode = 123456 writes
                            /// "PinCode": 123456 as a bare number.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0)
                                    return true;
                                else
                                    return false;

                            }
                            /// <summary>
                            /// ZipCode is a string, unlike PinCode, so its absence is tested with
                            /// IsNullOrEmpty instead of a zero check.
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
                            /// The phone object is dropped when null. When present, both of its
                            /// numbers are always written.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }
                            /// <summary>
                            /// The primary country code and mobile number have no ShouldSerialize
                            /// method. A value of 0 is written as 0, unlike the secondary pair
                            /// below.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// A secondary country code of 0 means unset and is omitted. No code
                            /// here ties it to MobileNoSec, so either can be written without the
                            /// other.
                            /// </summary>
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                if (CountryCodeMobileNoSec != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long MobileNoSec { get; set; }
                            /// <summary>
                            /// A secondary mobile of 0 is omitted. Any nonzero long is written as a
                            /// bare number.
                            /// </summary>
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (MobileNoSec != 0)
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// The primary email is always written. Only the secondary one is
                            /// optional.
                            /// </summary>
                            public string EmailAddress { get; set; }
                            public string EmailAddressSecondary { get; set;}
                            /// <summary>
                            /// An unset secondary email (null or "") is dropped.
                            /// </summary>
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                if (string.IsNullOrEmpty(EmailAddressSecondary))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Phone carries STD code and number as longs with no conditions, so a
                            /// 0 in either is written as 0.
                            /// </summary>
                            public class PhoneJson
                            {
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Holds the filing section, flags about the assessee and optional nested
                    /// details. Strings with a ShouldSerialize method are dropped when empty, and
                    /// longs are dropped at 0.
                    /// </summary>
                    public class FilingStatusJson
                    {
                        /// <summary>
                        /// ReturnFileSec is unmarked, so it is written as null when not set.
                        /// </summary>
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        public string BusinessTrustFlag { get; set; }
                        public string InvstmntFundRefrdSec115UB { get; set; }
                        public long ReceiptNo { get; set; }
                        /// <summary>
                        /// A ReceiptNo of 0 is omitted. Because the type is long, a genuine receipt
                        /// number of 0 can never be emitted.
                        /// </summary>
                        public bool ShouldSerializeReceiptNo()
                        {
                            if (ReceiptNo == 0)
                                return false;
                            else
                                return true;
                        }
                        public string OrigRetFiledDate { get; set; }
                        /// <summary>
                        /// An unset original filing date (null or "") is dropped.
                        /// </summary>
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if(string.IsNullOrEmpty(OrigRetFiledDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The residential status, foreign-exchange flag and start-up flag are
                        /// always written, with null becoming JSON null.
                        /// </summary>
                        public string ResidentialStatus { get; set; }
                        public string ForeignExchangeFlag { get; set; }
                        public string StartUpDPIITFlag { get; set; }
                        public string RecgnNumAllottedByDPIIT { get; set; }
                        /// <summary>
                        /// The recognition number is left out when null or "". Nothing here links
                        /// it to StartUpDPIITFlag.
                        /// </summary>
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// InterMinisterialCertFlag is always written. CertificationNumber below is
                        /// dropped when empty.
                        /// </summary>
                        public string InterMinisterialCertFlag { get; set; }
                        public string CertificationNumber { get; set; }
                        public bool ShouldSerializeCertificationNumber()
                        {
                            if (string.IsNullOrEmpty(CertificationNumber))
                                return false;
                            else
                                return true;
                        }
                        public string NRI_PE { get; set; }
                        /// <summary>
                        /// Dropped when empty, like the other optional strings in this class.
                        /// </summary>
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(NRI_PE))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// FiiFpiFlag is unconditional. NriSEPinIndia, which follows, is optional.
                        /// </summary>
                        public string FiiFpiFlag { get; set; }
                        public string NriSEPinIndia { get; set; }
                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (string.IsNullOrEmpty(NriSEPinIndia))
                                return false;
                            else
                                return true;
                        }
                        public long AggrPaymentTransac { get; set; }
                        /// <summary>
                        /// A value of 0 is treated as unset and omitted. For example, 0 gives no
                        /// key, while 2500000 writes "AggrPaymentTransac": 2500000.
                        /// </summary>
                        public bool ShouldSerializeAggrPaymentTransac()
                        {
                            if (AggrPaymentTransac == 0)
                                return false;
                            else
                                return true;
                        }
                        public long NumberOfUsers { get; set; }
                        /// <summary>
                        /// Dropped at 0, like AggrPaymentTransac.
                        /// </summary>
                        public bool ShouldSerializeNumberOfUsers()
                        {
                            if (NumberOfUsers == 0)
                                return false;
                            else
                                return true;
                        }
                        public string SebiRegnNo { get; set; }
                        /// <summary>
                        /// The SEBI registration number appears only when it has text.
                        /// </summary>
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(SebiRegnNo))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The flag is always written, while AssesseeRep is dropped when null. No
                        /// code here keeps the flag and the object consistent, so callers must set
                        /// both.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        /// <summary>
                        /// PartnerInFirmFlg and HeldUnlistedEqShrPrYrFlg are always written. Their
                        /// detail objects follow their own null rule independently.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }
                        /// <summary>
                        /// The detail object is omitted entirely when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        /// <summary>
                        /// The partner details are omitted when null. Declaration order decides key
                        /// order in the output, which is why this comes after
                        /// HeldUnlistedEqShrPrYr.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }

                        /// <summary>
                        /// Describes the section the return is filed under and the tax-regime
                        /// choices. IncomeTaxSec is always written, 0 included. Every other member
                        /// is optional.
                        /// </summary>
                        public class ReturnFileSecJson
                        {
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            /// <summary>
                            /// The string NewTaxRegime is dropped when null or "".
                            /// </summary>
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (string.IsNullOrEmpty(NewTaxRegime))
                                    return false;
                                else
                                    return true;
                            }
                            public int OptingNewTaxRegime { get; set; }
                            /// <summary>
                            /// An OptingNewTaxRegime of 0 means "not given" and is omitted. Any
                            /// other int is written.
                            /// </summary>
                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (OptingNewTaxRegime != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string Section115BADAY { get; set; }
                            /// <summary>
                            /// Dropped when empty, like the other optional strings.
                            /// </summary>
                            public bool ShouldSerializeSection115BADAY()
                            {
                                if (string.IsNullOrEmpty(Section115BADAY))
                                    return false;
                                else
                                    return true;
                            }
                            public string Form10IFDate { get; set; }
                            /// <summary>
                            /// The form date and its acknowledgement number are tested separately:
                            /// an empty date drops the date, and a 0 number drops the number.
                            /// </summary>
                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (string.IsNullOrEmpty(Form10IFDate))
                                    return false;
                                else
                                    return true;
                            }
                            public long Form10IFAckNo { get; set; }
                            /// <summary>
                            /// An acknowledgement number of 0 is omitted, so 0 cannot be sent as a
                            /// real value.
                            /// </summary>
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (Form10IFAckNo != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string NoticeNo { get; set; }
                            /// <summary>
                            /// NoticeNo and NoticeDate are each omitted when empty. Nothing here
                            /// requires both to be present together.
                            /// </summary>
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
                        }

                        /// <summary>
                        /// All representative fields are always written except RepAadhaar, which is
                        /// dropped when null or "".
                        /// </summary>
                        public class AssesseeRepJson
                        {
                            public string RepName { get; set; }
                            public string RepCapacity { get; set; }
                            public string RepAddress { get; set; }
                            public string RepPAN { get; set; }
                            public string RepAadhaar { get; set; }
                            /// <summary>
                            /// This is the only conditional member of this class.
                            /// </summary>
                            public bool ShouldSerializeRepAadhaar()
                            {
                                if (string.IsNullOrEmpty(RepAadhaar))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Wraps a list of partner entries. A null list is written as null, while
                        /// an empty list is written as [].
                        /// </summary>
                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                            /// <summary>
                            /// Both fields are unconditional, so every entry writes NameOfFirm and
                            /// PAN even when they are null.
                            /// </summary>
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                        }

                        /// <summary>
                        /// Wraps a list of holdings in unlisted shares. Like PartnerInFirmJson, a
                        /// null list is written as null and an empty list as [].
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public string CompanyType { get; set; }
                                public string PAN { get; set; }
                                /// <summary>
                                /// The company PAN is dropped when empty. NameOfCompany and
                                /// CompanyType are always written.
                                /// </summary>
                                public bool ShouldSerializePAN()
                                {
                                    if (string.IsNullOrEmpty(PAN))
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// Opening balance count and cost are always written, 0 included.
                                /// The acquisition and transfer fields below are dropped at 0.
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                /// <summary>
                                /// Zero shares acquired during the year omits the key. Any nonzero
                                /// count is written.
                                /// </summary>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (ShrAcqDurYrNumberOfShares != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public string DateOfSubscrPurchase { get; set; }
                                /// <summary>
                                /// An unset subscription or purchase date (null or "") is dropped.
                                /// </summary>
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    else
                                        return true;
                                }
                                public double FaceValuePerShare { get; set; }
                                /// <summary>
                                /// The comparison is != 0, so both 0.0 and -0.0 count as unset and
                                /// are omitted. A value such as 10.5 is written as 10.5.
                                /// </summary>
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (FaceValuePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public double IssuePricePerShare { get; set; }
                                /// <summary>
                                /// This uses the same zero test on a double as FaceValuePerShare.
                                /// </summary>
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public double PurchasePricePerShare { get; set; }
                                /// <summary>
                                /// A purchase price of 0.0 is treated as absent and omitted.
                                /// </summary>
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public long ShrTrnfNumberOfShares { get; set; }
                                /// <summary>
                                /// Zero shares transferred omits the key.
                                /// </summary>
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                public double ShrTrnfSaleConsideration { get; set; }
                                /// <summary>
                                /// A sale consideration of 0.0 is omitted. Nonzero doubles are
                                /// written with whatever fractional part they hold.
                                /// </summary>
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration != 0)
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// The closing balance count and cost are always written. Nothing
                                /// here computes them from the opening, acquired or transferred
                                /// figures.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }
                    }
                }

                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// This flag is always written. The three 44AD-style strings below it are
                    /// dropped when empty.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public string IncDclrdUs { get; set; }
                    public string TotalSalesExcOneCr { get; set; }
                    /// <summary>
                    /// TotalSalesExcOneCr is an optional string, omitted when null or "".
                    /// </summary>
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        else
                            return true;
                    }
                    public string AgrOFAllAmtsRcvd { get; set; }
                    /// <summary>
                    /// The aggregate-receipts string is dropped when null or "".
                    /// </summary>
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        else
                            return true;
                    }
                    public string AgrOFAllPayMade { get; set; }
                    /// <summary>
                    /// The aggregate-payments string is omitted when empty, like its receipts
                    /// counterpart.
                    /// </summary>
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg is unconditional. The audit fields after it are optional.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore drops only null. An empty string "" is still
                    /// written here, unlike the fields that use ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }
                    /// <summary>
                    /// AuditInfo is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get;set; }
                    /// <summary>
                    /// LiableSec92Eflg is always written, while AuditDetails92E is dropped when
                    /// null.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AccountAuditFlag { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    /// <summary>
                    /// This follows the same rule as AuditDetails: null is dropped and an empty
                    /// list is kept.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                    public string PrevYrMemPartChange { get; set; }
                    /// <summary>
                    /// The membership-change answer is omitted when null or "".
                    /// </summary>
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        else
                            return true;
                    }

                }
            }
        }

    }
}
