/*
 * Defines the object tree that Newtonsoft.Json writes out as, and reads back from, a nested ITR-5
 * return document, rooted at ITR5_23MainJson, then ITR, then ITR5, with one property per section
 * or schedule. No method here computes a value. The only logic decides which keys appear in the
 * output. Json.NET calls each public ShouldSerializeX method while writing and drops property X
 * when it returns false, and drops any property marked NullValueHandling.Ignore when it is null. A
 * few strings start with fixed defaults, so a freshly built tree carries form identification
 * before the caller sets anything.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        /// <summary>
        /// The single child of the root. It becomes the top-level "ITR" key. If it is left null,
        /// nothing below it is written.
        /// </summary>
        public ITRJson ITR { get; set; }
        public partial class ITRJson
        {
            /// <summary>
            /// The wrapper that holds every section of the form. It appears under the "ITR5" key
            /// inside "ITR".
            /// </summary>
            public ITR5Json ITR5 { get; set; }           
            public partial class ITR5Json
            {
                /// <summary>
                /// Has no null-handling attribute, so under default serializer settings an unset
                /// CreationInfo is written as an explicit null rather than left out.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// Describes the software and JSON generation that produced the return. None of
                /// these strings has a ShouldSerialize method, so each one is written on every
                /// serialization.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    /// <summary>
                    /// The code here only stores Digest as a string. Nothing in these classes
                    /// computes it or checks it against the rest of the tree.
                    /// </summary>
                    public string Digest { get; set; }
                    /// <summary>
                    /// Starts with a fixed city name, so the key is written even if the caller
                    /// never sets it. When a document without this key is deserialized, Json.NET
                    /// leaves the initializer value in place because it only assigns keys that are
                    /// present.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";
                }

                public Form_ITR5Json Form_ITR5 { get; set; }
                /// <summary>
                /// Every property here has a default, so a new instance already identifies the
                /// form, description, year and schema version. These values come only from the
                /// initializers unless a caller overwrites them, so moving to another form revision
                /// means editing them here.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    public string AssessmentYear { get; set; } = "2021";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }

                public PartA_GEN1Json PartA_GEN1 { get; set; }
                /// <summary>
                /// Groups the organisation's identity and address (OrgFirmInfo) with its filing
                /// choices (FilingStatus). Neither child is marked Ignore, so both are written even
                /// when null.
                /// </summary>
                public class PartA_GEN1Json
                {
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName { get; set; }
                        /// <summary>
                        /// SurNameOrOrgName has no gate and is always written. OrgOldName appears
                        /// only when it has text.
                        /// </summary>
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            /// <summary>
                            /// Json.NET links this method to OrgOldName purely by its name. It
                            /// returns false for null or "", so the key is left out. Renaming the
                            /// property without renaming this method would silently stop the
                            /// pruning.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName()
                            {
                                if (string.IsNullOrEmpty(OrgOldName))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        public string PAN { get; set; }
                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// Same rule as OrgOldName: null or empty drops LLPINissuedByMCA, and any
                        /// other string, even whitespace, is written.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(LLPINissuedByMCA))
                                return false;
                            else
                                return true;
                        }

                        public AddressJson Address { get; set; }
                        /// <summary>
                        /// The address fields use three different pruning rules: a text check
                        /// through Shared.IsValidText, a plain null-or-empty check, and a nonzero
                        /// check for numeric fields. Fields with no method are always written.
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo { get; set; }
                            /// <summary>
                            /// Leaves the decision for ResidenceNo entirely to Shared.IsValidText,
                            /// passing the raw value with no null or empty check first, unlike
                            /// ResidenceName below.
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
                            /// Null or empty is rejected first, so Shared.IsValidText only ever
                            /// sees non-empty text. The value is written only when both checks
                            /// pass.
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
                            /// Same two-step rule as ResidenceName: drop on null or empty,
                            /// otherwise let Shared.IsValidText decide.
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
                            /// Like ResidenceNo, this hands LocalityOrArea straight to
                            /// Shared.IsValidText with no empty check first.
                            /// </summary>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                if (Shared.IsValidText(LocalityOrArea))
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// CityOrTownOrDistrict, StateCode and CountryCode have no gate. They
                            /// are written on every serialization, as null when unset under default
                            /// settings.
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public int PinCode { get; set; }
                            /// <summary>
                            /// PinCode is an int, so zero stands for "not provided". The default
                            /// value 0 produces no "PinCode" key, while any nonzero value, negative
                            /// ones included, is written. This means a real zero cannot be sent.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// ZipCode is left out when null or empty, independently of PinCode, so
                            /// both, either or neither may appear.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Only a null Phone is dropped. A PhoneJson whose numbers were never
                            /// set is still written, with STDcode and PhoneNo both 0, because
                            /// PhoneJson has no gates of its own.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public PhoneJson Phone { get; set; }
                            public class PhoneJson
                            {
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }

                            /// <summary>
                            /// CountryCodeMobile and MobileNo have no gates, so they appear as 0
                            /// when unset.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// Pruned on its own, separately from MobileNoSec. Setting only
                            /// MobileNoSec writes that key without CountryCodeMobileNoSec, so
                            /// callers that want both must set both.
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
                            /// A value of 0 means no secondary mobile, so the key is left out. Any
                            /// nonzero long is written.
                            /// </summary>
                            public bool ShouldSerializeMobileNoSec()
                            {
                                if (MobileNoSec != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public string EmailAddress { get; set; }
                            public string EmailAddressSecondary { get; set; }
                            /// <summary>
                            /// The secondary email is left out when null or empty. The primary
                            /// EmailAddress above has no gate and is always written.
                            /// </summary>
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                if (string.IsNullOrEmpty(EmailAddressSecondary))
                                    return false;
                                else
                                    return true;
                            }
                        }  

                        /// <summary>
                        /// Dates are plain strings here. No format is parsed or enforced, so
                        /// whatever text the caller sets is written as is.
                        /// </summary>
                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// Null or empty drops DateofBusCommencement, while DateOFFormOrIncorp
                        /// above is always written.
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
                        /// StatusOrCompanyType is always written, and SubStatus only when it has
                        /// text.
                        /// </summary>
                        public bool ShouldSerializeSubStatus()
                        {
                            if (string.IsNullOrEmpty(SubStatus))
                                return false;
                            else
                                return true;
                        }
                    }

                    public FilingStatusJson FilingStatus { get; set; }                    
                    /// <summary>
                    /// Holds the return-filing section, a set of flag strings, and three optional
                    /// nested groups (AssesseeRep, HeldUnlistedEqShrPrYr, PartnerInFirm) that
                    /// disappear entirely when null.
                    /// </summary>
                    public class FilingStatusJson
                    {
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        public class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec is a long with no gate, so it is written even when it
                            /// is 0.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            /// <summary>
                            /// The string NewTaxRegime and the int OptingNewTaxRegime below are
                            /// pruned separately. Nothing here keeps them consistent with each
                            /// other.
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
                            /// Zero means unset, so the default 0 drops the key and any nonzero
                            /// value is written.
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
                            /// Left out when null or empty.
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
                            /// The date is a plain string, left out when null or empty. It is not
                            /// checked against Form10IFAckNo.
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
                            /// The acknowledgement number uses 0 for "none". For example, leaving
                            /// it at 0 while setting Form10IFDate writes the date key alone.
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
                            /// NoticeNo and NoticeDate below are gated separately, so one can
                            /// appear without the other.
                            /// </summary>
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (string.IsNullOrEmpty(NoticeNo))
                                    return false;
                                else
                                    return true;
                            }
                            public string NoticeDate { get; set; }
                            /// <summary>
                            /// Left out when null or empty.
                            /// </summary>
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (string.IsNullOrEmpty(NoticeDate))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// BusinessTrustFlag and InvstmntFundRefrdSec115UB have no gate and are
                        /// always written.
                        /// </summary>
                        public string BusinessTrustFlag { get; set; }
                        public string InvstmntFundRefrdSec115UB { get; set; }
                        public long ReceiptNo { get; set; }
                        /// <summary>
                        /// Written inverted compared with the nonzero tests elsewhere, but the
                        /// effect is the same: 0 drops ReceiptNo and any other value is written.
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
                        /// Left out when null or empty. Nothing here ties it to ReceiptNo.
                        /// </summary>
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            if (string.IsNullOrEmpty(OrigRetFiledDate))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// ResidentialStatus, ForeignExchangeFlag and StartUpDPIITFlag are always
                        /// written, so the caller must fill them.
                        /// </summary>
                        public string ResidentialStatus { get; set; }
                        public string ForeignExchangeFlag { get; set; }
                        public string StartUpDPIITFlag { get; set; }
                        public string RecgnNumAllottedByDPIIT { get; set; }
                        /// <summary>
                        /// The recognition number is dropped when empty. It is independent of
                        /// StartUpDPIITFlag in this code.
                        /// </summary>
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                                return false;
                            else
                                return true;
                        }

                        public string InterMinisterialCertFlag { get; set; }
                        public string CertificationNumber { get; set; }
                        /// <summary>
                        /// Left out when null or empty, regardless of InterMinisterialCertFlag.
                        /// </summary>
                        public bool ShouldSerializeCertificationNumber()
                        {
                            if (string.IsNullOrEmpty(CertificationNumber))
                                return false;
                            else
                                return true;
                        }
                        public string NRI_PE { get; set; }
                        /// <summary>
                        /// Left out when null or empty.
                        /// </summary>
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(NRI_PE))
                                return false;
                            else
                                return true;
                        }
                        public string FiiFpiFlag { get; set; }
                        public string NriSEPinIndia { get; set; }
                        /// <summary>
                        /// FiiFpiFlag above is always written, while NriSEPinIndia is dropped when
                        /// null or empty.
                        /// </summary>
                        public bool ShouldSerializeNriSEPinIndia()
                        {
                            if (string.IsNullOrEmpty(NriSEPinIndia))
                                return false;
                            else
                                return true;
                        }
                        public long AggrPaymentTransac { get; set; }
                        /// <summary>
                        /// A long where 0 means absent. Only nonzero totals are written.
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
                        /// Same zero rule as AggrPaymentTransac: 0 users drops the key.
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
                        /// Left out when null or empty.
                        /// </summary>
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(SebiRegnNo))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// The flag is always written, but the AssesseeRep object below is
                        /// controlled only by being null or not. Nothing in these classes ties the
                        /// two together, so the caller must keep them consistent.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }
                        /// <summary>
                        /// Left out entirely when null. When present, every field except RepAadhaar
                        /// is written, even if null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public AssesseeRepJson AssesseeRep { get; set; }
                        public class AssesseeRepJson
                        {
                            public string RepName { get; set; }
                            public string RepCapacity { get; set; }
                            public string RepAddress { get; set; }
                            public string RepPAN { get; set; }
                            public string RepAadhaar { get; set; }
                            /// <summary>
                            /// The only pruned field of the representative block: dropped when null
                            /// or empty.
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
                        /// PartnerInFirmFlg and HeldUnlistedEqShrPrYrFlg are always written. Their
                        /// matching detail objects are pruned only by being null.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }
                        /// <summary>
                        /// When null, the whole holdings block is left out.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            /// <summary>
                            /// Not marked Ignore, so a holdings wrapper with no list writes the key
                            /// as null under default settings. An empty list writes [].
                            /// </summary>
                            public System.Collections.Generic.List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public string CompanyType { get; set; }
                                public string PAN { get; set; }
                                /// <summary>
                                /// Uses an early return instead of else, but the rule matches the
                                /// others: null or empty drops PAN.
                                /// </summary>
                                public bool ShouldSerializePAN()
                                {
                                    if (string.IsNullOrEmpty(PAN))
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// Opening balances are always written, with 0 when unset, unlike
                                /// the acquisition and transfer fields below.
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                /// <summary>
                                /// Only a nonzero count of shares acquired during the year is
                                /// written.
                                /// </summary>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (ShrAcqDurYrNumberOfShares != 0)
                                        return true;
                                    return false;
                                }

                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    // Left out when null or empty, independently of the
                                    // acquisition count above.
                                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    return true;
                                }

                                public double FaceValuePerShare { get; set; }
                                /// <summary>
                                /// A double compared with 0: both 0.0 and -0.0 compare equal to it
                                /// and are left out, and any other value is written.
                                /// </summary>
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (FaceValuePerShare != 0)
                                        return true;
                                    return false;
                                }
                                public double IssuePricePerShare { get; set; }
                                /// <summary>
                                /// Same double zero test as FaceValuePerShare.
                                /// </summary>
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare != 0)
                                        return true;
                                    return false;
                                }
                                public double PurchasePricePerShare { get; set; }
                                /// <summary>
                                /// Same double zero test. It is pruned separately from
                                /// IssuePricePerShare, so either, both or neither may appear.
                                /// </summary>
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare != 0)
                                        return true;
                                    return false;
                                }
                                public long ShrTrnfNumberOfShares { get; set; }
                                /// <summary>
                                /// A nonzero transferred-share count is written, and 0 drops it.
                                /// </summary>
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares != 0)
                                        return true;
                                    return false;
                                }
                                public double ShrTrnfSaleConsideration { get; set; }
                                /// <summary>
                                /// The sale consideration is a double and is dropped only when it
                                /// equals zero.
                                /// </summary>
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration != 0)
                                        return true;
                                    return false;
                                }
                                /// <summary>
                                /// Closing balances are always written. The closing cost is a
                                /// double while the opening cost is a long, so only the closing
                                /// side can carry a fractional amount.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }

                            }
                            
                        }

                        /// <summary>
                        /// Left out entirely when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public PartnerInFirmJson PartnerInFirm { get; set; }
                        public class PartnerInFirmJson
                        {
                            /// <summary>
                            /// No Ignore attribute here, so a wrapper with a null list writes the
                            /// key as null, and an empty list writes [].
                            /// </summary>
                            public System.Collections.Generic.List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            public class PartnerInFirmDtlsJson
                            {
                                /// <summary>
                                /// NameOfFirm and PAN have no gates and appear in every entry.
                                /// </summary>
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }

                            }
                        }                      
                    }
                }

                /// <summary>
                /// Not marked Ignore, so an unset PartA_GEN2 is written as null under default
                /// settings.
                /// </summary>
                public PartA_GEN2Json PartA_GEN2 { get; set; }
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// LiableSec44AAflg and IncDclrdUs are always written.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public string IncDclrdUs { get; set; }
                    public string TotalSalesExcOneCr { get; set; }
                    /// <summary>
                    /// Amount-like fields here are strings, so the pruning rule is null or empty
                    /// text, not zero.
                    /// </summary>
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        return true;
                    }
                    public string AgrOFAllAmtsRcvd { get; set; }
                    /// <summary>
                    /// Left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        return true;
                    }
                    public string AgrOFAllPayMade { get; set; }
                    /// <summary>
                    /// Left out when null or empty, separately from the receipts field above.
                    /// </summary>
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        return true;
                    }

                    public string LiableSec44ABflg { get; set; }
                    /// <summary>
                    /// Only null is dropped here. An empty string is still written as "", unlike
                    /// the ShouldSerialize strings, which also drop "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public string AuditedByAccountantFlg { get; set; }

                    /// <summary>
                    /// Left out when null. LiableSec44ABflg above is always written, whatever this
                    /// holds.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public AuditInfoJson AuditInfo { get; set; }

                    public string LiableSec92Eflg { get; set; }

                    /// <summary>
                    /// LiableSec92Eflg is always written, while these details disappear when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public AuditDetails92EJson AuditDetails92E { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public string AccountAuditFlag { get; set; }
                    /// <summary>
                    /// A null list is left out, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public System.Collections.Generic.List<AuditDetailsJson> AuditDetails { get; set; }

                    /// <summary>
                    /// Same rule: null is dropped and an empty list is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public System.Collections.Generic.List<AuditReportDetailsJson> AuditReportDetails { get; set; }

                    public string PrevYrMemPartChange { get; set; }
                    /// <summary>
                    /// Left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// The detail object is pruned only on null, independently of the
                    /// PrevYrMemPartChange string above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public PrevYrMemPartJson PrevYrMemPart { get; set; }
                }

                /// <summary>
                /// Sections without an attribute, like this one and the accounts below, are written
                /// as null when unset under default settings. Sections marked Ignore vanish when
                /// null.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }
                public ManufacturingAccountJson ManufacturingAccount { get; set; }
                public TradingAccountJson TradingAccount { get; set; }
                public PARTA_PLJson PARTA_PL { get; set; }
                public PARTA_OIJSon PARTA_OI { get; set; }
                /// <summary>
                /// This and the schedules marked NullValueHandling.Ignore are optional: leaving one
                /// null removes its key from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public PARTA_QDJson PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// CorpScheduleBP through ScheduleCG carry no attribute, so each appears even when
                /// unset.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }
                public ScheduleDPMJson ScheduleDPM { get; set; }
                public ScheduleDOAJson ScheduleDOA { get; set; }
                public ScheduleDEPJson ScheduleDEP { get; set; }
                public ScheduleDCGJson ScheduleDCG { get; set; }
                public ScheduleESRJson ScheduleESR { get; set; }
                public ScheduleCGJson ScheduleCG { get; set; }
                /// <summary>
                /// This schedule and the three below it are optional and are left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule112AJson Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule115ADJson Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleVDAJson ScheduleVDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleOSJson ScheduleOS { get; set; }
                /// <summary>
                /// The loss set-off and carry-forward schedules have no attribute, so they are
                /// always written.
                /// </summary>
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }
                public ScheduleCFLJson ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ITRScheduleUDJson ITRScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleICDSJson ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule10AAJson Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80GJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80RAJson Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80_IAJson Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80_IBJson Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80_ICJson Schedule80_IC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public Schedule80PJson Schedule80P { get; set; }
                /// <summary>
                /// ScheduleVIA is always written, while the individual deduction schedules above it
                /// disappear when null.
                /// </summary>
                public ScheduleVIAJson ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleAMTJson ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleAMTCJson ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleIFJson ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleEIJson ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleTR1Json ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleFAJson ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The attribute changes the JSON key to use a hyphen, so both writing and reading
                /// use "PartB-TI". A document keyed "PartB_TI" would leave this property null.
                /// </summary>
                [JsonProperty("PartB-TI")] public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// The key keeps its C# name, and the property is written even when null.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleITJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// The closing blocks (tax paid, TDS, TCS and Verification) are all optional and
                /// are left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public VerificationJson Verification { get; set; }
            }
        }
    }
}
