/*
 * Defines the object tree that Newtonsoft.Json turns into an ITR-5 return document. The root holds
 * ITR, which holds ITR5, and ITR5's properties are the form's sections and schedules. Json.NET
 * normally writes keys in declaration order, so moving a member here moves its key in the output.
 * Callers build the tree from the top down and then serialize the root; the code here neither
 * computes nor checks any value. Each member decides its own presence: ShouldSerialize methods
 * drop empty strings and zero numbers, NullValueHandling.Ignore drops null objects and lists, and
 * all other members are written whatever they hold.
 */
using System.Collections.Generic;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System.ComponentModel;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        /// <summary>
        /// Serializing the root gives an object whose single key is ITR. The property has no
        /// NullValueHandling attribute, so a null ITR is written as JSON null unless the serializer
        /// settings say otherwise.
        /// </summary>
        public ITRJson ITR { get; set; }

        public partial class ITRJson
        {
            /// <summary>
            /// This second wrapper places the return under ITR.ITR5 in the output; an unset value
            /// is written as null, as with ITR.
            /// </summary>
            public ITR5Json ITR5 { get; set; }

            public partial class ITR5Json
            {
                /// <summary>
                /// CreationInfo, Form_ITR5, PartA_GEN1 and the other unattributed properties of
                /// ITR5Json are written even when null. The caller must therefore create them, or
                /// the output carries null for those keys.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }

                /// <summary>
                /// Holds metadata about the producing software and the JSON file. Every member is a
                /// plain string written as is, so the caller must format dates and the digest
                /// before serializing.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    public string Digest { get; set; }
                    /// <summary>
                    /// This initializer runs on construction, so every new CreationInfoJson carries
                    /// this city unless a caller assigns another. Deserializing JSON that lacks the
                    /// key also keeps this value.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";

                }
                public Form_ITR5Json Form_ITR5 { get; set; }
                /// <summary>
                /// All five strings have initializers, so a plain new Form_ITR5Json() is already
                /// fully filled. AssessmentYear is a string, so it is written quoted, as "2022",
                /// and not as a number.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    public string AssessmentYear { get; set; } = "2022";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }

                public PartA_GEN1Json PartA_GEN1 { get; set; }

                /// <summary>
                /// Groups the organisation details and the filing status. Both are written as null
                /// when unset, because neither carries an attribute.
                /// </summary>
                public class PartA_GEN1Json
                {

                    public OrgFirmInfoJson OrgFirmInfo { get; set; }

                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            /// <summary>
                            /// Json.NET looks for a public bool method named ShouldSerialize plus
                            /// the property name and calls it before writing that property;
                            /// returning false leaves the key out. Here null or "" omits
                            /// OrgOldName, while a whitespace-only value such as " " is still
                            /// written. Every other string check in this document follows the same
                            /// rule.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName() { if (string.IsNullOrEmpty(OrgOldName)) { return false; } else { return true; } }
                        }

                        /// <summary>
                        /// PAN has no ShouldSerialize method, so it is always written, as JSON null
                        /// if it was never set.
                        /// </summary>
                        public string PAN { get; set; }

                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// An empty LLPINissuedByMCA drops the key completely instead of writing it
                        /// as "".
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA() { if (string.IsNullOrEmpty(LLPINissuedByMCA)) { return false; } else { return true; } }


                        public AddressJson Address { get; set; }
                        /// <summary>
                        /// Mixes always-written members (ResidenceNo, LocalityOrArea,
                        /// CityOrTownOrDistrict, StateCode, CountryCode, the first mobile and the
                        /// primary email) with members that appear only when filled.
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            public string ResidenceName { get; set; }
                            public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) { return false; } else { return true; } }
                            public string RoadOrStreet { get; set; }
                            public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) { return false; } else { return true; } }
                            public string LocalityOrArea { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }

                            /// <summary>
                            /// An int cannot be null, so 0 stands for "not given": PinCode = 0
                            /// omits the key, and a value such as 123456 is written as a JSON
                            /// number. Being an int, it cannot keep leading zeros.
                            /// </summary>
                            public int PinCode { get; set; }
                            public bool ShouldSerializePinCode() { if ((PinCode != 0)) { return true; } else { return false; } }

                            /// <summary>
                            /// Written only when non-empty. As a string, it keeps letters and
                            /// leading zeros that PinCode cannot hold.
                            /// </summary>
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) { return false; } else { return true; } }
                            /// <summary>
                            /// A null Phone is left out. A non-null PhoneJson is written with both
                            /// of its numbers, because neither has a ShouldSerialize method, so an
                            /// unset STDcode appears as 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }

                            public class PhoneJson
                            {
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }

                            }

                            /// <summary>
                            /// Both are longs with no ShouldSerialize method, so they are always
                            /// written, and an unset mobile appears as 0, not omitted.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// The two secondary-mobile checks are independent. For example,
                            /// CountryCodeMobileNoSec = 91 with MobileNoSec = 0 writes only the
                            /// country code, so the caller must set both or neither.
                            /// </summary>
                            public bool ShouldSerializeCountryCodeMobileNoSec() { if ((CountryCodeMobileNoSec != 0)) { return true; } else { return false; } }

                            public long MobileNoSec { get; set; }
                            public bool ShouldSerializeMobileNoSec() { if ((MobileNoSec != 0)) { return true; } else { return false; } }

                            /// <summary>
                            /// Always written: a missing primary email becomes JSON null, while the
                            /// secondary one is dropped when null or empty.
                            /// </summary>
                            public string EmailAddress { get; set; }
                            public string EmailAddressSecondary { get; set; }
                            public bool ShouldSerializeEmailAddressSecondary() { if (string.IsNullOrEmpty(EmailAddressSecondary)) { return false; } else { return true; } }

                        }

                        /// <summary>
                        /// Dates are plain strings here, so whatever text the caller sets is
                        /// written unchanged. DateOFFormOrIncorp is always present;
                        /// DateofBusCommencement appears only when non-empty.
                        /// </summary>
                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        public bool ShouldSerializeDateofBusCommencement() { if (string.IsNullOrEmpty(DateofBusCommencement)) { return false; } else { return true; } }

                        /// <summary>
                        /// StatusOrCompanyType is always written. SubStatus follows the usual
                        /// empty-string rule.
                        /// </summary>
                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }
                        public bool ShouldSerializeSubStatus() { if (string.IsNullOrEmpty(SubStatus)) { return false; } else { return true; } }
                    }

                    public FilingStatusJson FilingStatus { get; set; }

                    /// <summary>
                    /// Holds the filing section and the status flags. Most optional members pair a
                    /// value with a ShouldSerialize check; the flags themselves are always written.
                    /// </summary>
                    public class FilingStatusJson
                    {
                        public ReturnFileSecJson ReturnFileSec { get; set; }

                        public class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec has no zero check, so it is written even when it is
                            /// still 0.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            public bool ShouldSerializeNewTaxRegime() { if (string.IsNullOrEmpty(NewTaxRegime)) { return false; } else { return true; } }

                            /// <summary>
                            /// OptingNewTaxRegime reaches the output only when nonzero, and nothing
                            /// ties it to the NewTaxRegime string above. Each appears or is dropped
                            /// on its own value.
                            /// </summary>
                            public int OptingNewTaxRegime { get; set; }
                            public bool ShouldSerializeOptingNewTaxRegime() { if ((OptingNewTaxRegime != 0)) { return (true); } else { return (false); } }
                            public string Form10IFDate { get; set; }
                            public bool ShouldSerializeForm10IFDate() { if (string.IsNullOrEmpty(Form10IFDate)) { return false; } else { return true; } }
                            /// <summary>
                            /// A zero acknowledgement number is treated as absent and omitted; the
                            /// date above has its own empty-string check.
                            /// </summary>
                            public long Form10IFAckNo { get; set; }
                            public bool ShouldSerializeForm10IFAckNo() { if ((Form10IFAckNo != 0)) { return (true); } else { return (false); } }
                            public string NoticeNo { get; set; }
                            public bool ShouldSerializeNoticeNo() { if (string.IsNullOrEmpty(NoticeNo)) { return false; } else { return true; } }
                            public string NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate() { if (string.IsNullOrEmpty(NoticeDate)) { return false; } else { return true; } }
                        }
                        /// <summary>
                        /// These flag strings have no checks, so each is written as its value or as
                        /// null.
                        /// </summary>
                        public string BusinessTrustFlag { get; set; }
                        public string InvstmntFundRefrdSec115UB { get; set; }
                        /// <summary>
                        /// This check tests == 0 with the branches swapped, but the effect matches
                        /// the != 0 methods: 0 omits the key, and any other value, negatives
                        /// included, is written.
                        /// </summary>
                        public long ReceiptNo { get; set; }
                        public bool ShouldSerializeReceiptNo() { if (ReceiptNo == 0) { return false; } else { return true; } }
                        public string OrigRetFiledDate { get; set; }
                        public bool ShouldSerializeOrigRetFiledDate() { if (string.IsNullOrEmpty(OrigRetFiledDate)) { return false; } else { return true; } }
                        public string ResidentialStatus { get; set; }
                        public string ForeignExchangeFlag { get; set; }
                        public string StartUpDPIITFlag { get; set; }
                        public string RecgnNumAllottedByDPIIT { get; set; }
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT() { if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT)) { return false; } else { return true; } }
                        public string InterMinisterialCertFlag { get; set; }
                        public string CertificationNumber { get; set; }
                        public bool ShouldSerializeCertificationNumber() { if (string.IsNullOrEmpty(CertificationNumber)) { return false; } else { return true; } }
                        public string NRI_PE { get; set; }
                        public bool ShouldSerializeNRI_PE() { if (string.IsNullOrEmpty(NRI_PE)) { return false; } else { return true; } }
                        public string FiiFpiFlag { get; set; }
                        public string NriSEPinIndia { get; set; }
                        public bool ShouldSerializeNriSEPinIndia() { if (string.IsNullOrEmpty(NriSEPinIndia)) { return false; } else { return true; } }
                        /// <summary>
                        /// Both counts drop out at 0. A genuine count of zero is therefore never
                        /// written for these keys.
                        /// </summary>
                        public long AggrPaymentTransac { get; set; }
                        public bool ShouldSerializeAggrPaymentTransac() { if (AggrPaymentTransac == 0) { return false; } else { return true; } }
                        public long NumberOfUsers { get; set; }
                        public bool ShouldSerializeNumberOfUsers() { if (NumberOfUsers == 0) { return false; } else { return true; } }
                        public string SebiRegnNo { get; set; }
                        public bool ShouldSerializeSebiRegnNo() { if (string.IsNullOrEmpty(SebiRegnNo)) { return false; } else { return true; } }

                        /// <summary>
                        /// Nothing links this flag to AssesseeRep below. Setting the flag does not
                        /// create the object, and a null AssesseeRep is omitted whatever the flag
                        /// says, so the caller must keep the two consistent.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }

                        /// <summary>
                        /// The name, capacity, address and PAN are always written once the object
                        /// exists; only RepAadhaar is dropped when empty.
                        /// </summary>
                        public class AssesseeRepJson
                        {
                            public string RepName { get; set; }
                            public string RepCapacity { get; set; }
                            public string RepAddress { get; set; }
                            public string RepPAN { get; set; }
                            public string RepAadhaar { get; set; }
                            public bool ShouldSerializeRepAadhaar() { if (string.IsNullOrEmpty(RepAadhaar)) { return false; } else { return true; } }
                        }

                        /// <summary>
                        /// These flags are independent of the PartnerInFirm and
                        /// HeldUnlistedEqShrPrYr objects: each object is emitted only when
                        /// non-null, whatever its flag holds.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                        /// <summary>
                        /// The inner list has no attribute. A non-null wrapper with a null list
                        /// writes HeldUnlistedEqShrPrYrDtls as null, and an empty list writes [].
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                            /// <summary>
                            /// Each entry is one company's shareholding for the year. Opening and
                            /// closing balances are always written; the acquisition and transfer
                            /// figures and the per-share prices appear only when nonzero or
                            /// non-empty.
                            /// </summary>
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public string CompanyType { get; set; }
                                public string PAN { get; set; }
                                public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) { return false; } else { return true; } }

                                public long OpngBalNumberOfShares { get; set; }
                                /// <summary>
                                /// Opening cost is a long but closing cost is a double. A closing
                                /// cost of 5 is therefore written by Json.NET as 5.0, while an
                                /// opening cost of 5 stays 5.
                                /// </summary>
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares() { if ((ShrAcqDurYrNumberOfShares != 0)) { return (true); } else { return (false); } }
                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase() { if (string.IsNullOrEmpty(DateOfSubscrPurchase)) { return false; } else { return true; } }

                                /// <summary>
                                /// A double compared with 0 treats both 0.0 and -0.0 as absent, so
                                /// a zero price is never written, while 0.01 is.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }
                                public bool ShouldSerializeFaceValuePerShare() { if ((FaceValuePerShare != 0)) { return (true); } else { return (false); } }

                                public double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare() { if ((IssuePricePerShare != 0)) { return (true); } else { return (false); } }

                                public double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare() { if ((PurchasePricePerShare != 0)) { return (true); } else { return (false); } }

                                /// <summary>
                                /// A share transfer appears only with a nonzero share count and a
                                /// nonzero sale figure, each checked on its own.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares() { if ((ShrTrnfNumberOfShares != 0)) { return (true); } else { return (false); } }

                                public double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration() { if ((ShrTrnfSaleConsideration != 0)) { return (true); } else { return (false); } }
                                /// <summary>
                                /// Closing share count and cost carry no checks, so they appear
                                /// even when 0.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }

                        /// <summary>
                        /// A null PartnerInFirm is omitted. If the object is present, its list is
                        /// written as null or [] just like HeldUnlistedEqShrPrYrDtls.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }

                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                            /// <summary>
                            /// NameOfFirm and PAN have no checks, so every entry writes both keys,
                            /// using null for an unset value.
                            /// </summary>
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Holds the audit and membership details. The Sec44AA, Sec44AB, Sec92E,
                /// audited-by-accountant and account-audit flags, and IncDclrdUs, are always
                /// written; the matching detail objects and lists are omitted when null.
                /// </summary>
                public PartA_GEN2Json PartA_GEN2 { get; set; }

                public partial class PartA_GEN2Json
                {
                    public string LiableSec44AAflg { get; set; }
                    public string IncDclrdUs { get; set; }
                    /// <summary>
                    /// These three strings are dropped when null or empty, so they appear only when
                    /// the caller has filled them in.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }
                    public bool ShouldSerializeTotalSalesExcOneCr() { if (string.IsNullOrEmpty(TotalSalesExcOneCr)) { return false; } else { return true; } }
                    public string AgrOFAllAmtsRcvd { get; set; }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd() { if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd)) { return false; } else { return true; } }
                    public string AgrOFAllPayMade { get; set; }
                    public bool ShouldSerializeAgrOFAllPayMade() { if (string.IsNullOrEmpty(AgrOFAllPayMade)) { return false; } else { return true; } }
                    public string LiableSec44ABflg { get; set; }
                    public string AuditedByAccountantFlg { get; set; }
                    /// <summary>
                    /// Nothing links AuditInfo, AuditDetails92E or the audit lists to their flags.
                    /// Each one is omitted only when it is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }

                    public string LiableSec92Eflg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }

                    public string AccountAuditFlag { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is not null and is written as [],
                    /// so the caller should leave a list null to have it left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }

                    /// <summary>
                    /// The change flag is dropped when empty, and PrevYrMemPart is dropped when
                    /// null; each is judged on its own.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }
                    public bool ShouldSerializePrevYrMemPartChange() { if (string.IsNullOrEmpty(PrevYrMemPartChange)) { return false; } else { return true; } }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartJson PrevYrMemPart { get; set; }

                    /// <summary>
                    /// Partner or member entries and the discretionary-trust block are each omitted
                    /// when null, and a list is written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                }

                /// <summary>
                /// From here on, ITR5Json lists each section and schedule as a property whose JSON
                /// key equals the property name, unless a JsonProperty name says otherwise.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }

                /// <summary>
                /// C# names cannot hold a hyphen, so the JsonProperty name gives the key
                /// "PartB-ATI". The section is also omitted when null.
                /// </summary>
                [JsonProperty("PartB-ATI", NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson PartB_ATI { get; set; }

                /// <summary>
                /// PARTA_BS, ManufacturingAccount, TradingAccount, PARTA_PL and PARTA_OI carry no
                /// attribute, so each is written as null when unset.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }

                public ManufacturingAccountJson ManufacturingAccount { get; set; }

                public TradingAccountJson TradingAccount { get; set; }

                public PARTA_PLJson PARTA_PL { get; set; }

                public PARTA_OIJSon PARTA_OI { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                /// <summary>
                /// CorpScheduleBP and the schedules from ScheduleDPM through ScheduleCG have no
                /// attribute and are written as null when unset.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }

                public ScheduleDPMJson ScheduleDPM { get; set; }

                public ScheduleDOAJson ScheduleDOA { get; set; }

                public ScheduleDEPJson ScheduleDEP { get; set; }

                public ScheduleDCGJson ScheduleDCG { get; set; }

                public ScheduleESRJson ScheduleESR { get; set; }

                public ScheduleCGJson ScheduleCG { get; set; }

                /// <summary>
                /// Optional schedules such as Schedule112A and Schedule115AD are dropped entirely
                /// when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }

                /// <summary>
                /// ScheduleOS, ScheduleCYLA, ScheduleBFLA, ScheduleCFL and ITRScheduleUD are always
                /// present, as null if never assigned.
                /// </summary>
                public ScheduleOSJson ScheduleOS { get; set; }

                public ScheduleCYLAJson ScheduleCYLA { get; set; }

                public ScheduleBFLAJson ScheduleBFLA { get; set; }

                public ScheduleCFLJson ScheduleCFL { get; set; }

                public ITRScheduleUDJson ITRScheduleUD { get; set; }

                /// <summary>
                /// The deduction and credit schedules from ScheduleICDS through ScheduleGST are all
                /// omitted when null, except ScheduleVIA.
                /// </summary>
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
                /// ScheduleVIA has no attribute, so unlike the deduction schedules around it, it is
                /// written as null when unset.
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
                /// The JsonProperty name gives the key "PartB-TI". Unlike PartB-ATI, this property
                /// sets no NullValueHandling, so a null value is written as "PartB-TI": null.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }

                /// <summary>
                /// With no JsonProperty name, this key keeps its underscore, "PartB_TTI", and is
                /// written as null when unset.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }

                /// <summary>
                /// ScheduleIT and the TDS and TCS schedules are omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// Verification is omitted when null. As the last declared property, it normally
                /// ends up as the last key of ITR5.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }

            }

        }

    }

}
