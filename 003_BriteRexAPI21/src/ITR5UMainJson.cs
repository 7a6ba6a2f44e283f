/*
 * Models a return as nested JSON-mapped classes for Newtonsoft.Json, rooted at ITR5UMainJson,
 * whose ITR property holds the ITR5 object that carries every section. Each section is a property
 * typed by a class nested beside it, so callers build the tree top-down and the serializer walks
 * it in the same shape. Which keys are written is governed in two ways: the serializer's
 * ShouldSerializeX convention drops a string that is null or empty, or a number that is zero, and
 * NullValueHandling.Ignore drops a null object or list. Neither mechanism is consulted when JSON
 * is read back into these classes.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {

        public partial class ITRJson
        {
            /// <summary>
            /// Sole child of ITR, so output nests as {"ITR":{"ITR5":{...}}}; it has no null-ignore
            /// attribute, so an unset ITR5 is written as "ITR5": null under default serializer
            /// settings.
            /// </summary>
            public ITR5Json ITR5 { get; set; }

            public partial class ITR5Json
            {
                /// <summary>
                /// Not marked to ignore null, so if no CreationInfoJson is assigned the key is
                /// still written with a null value under default settings.
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// All members are plain strings with no ShouldSerialize methods, so every key is
                /// written even when its value is null or empty.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo { get; set; }
                    public string SWCreatedBy { get; set; }
                    public string JSONCreatedBy { get; set; }
                    public string JSONCreationDate { get; set; }
                    public string Digest { get; set; }
                    /// <summary>
                    /// The initializer runs only when a CreationInfoJson instance is constructed;
                    /// on deserialization, input lacking this key keeps the default, while an
                    /// explicit null in the input overwrites it.
                    /// </summary>
                    public string IntermediaryCity { get; set; } = "Delhi";
                }


                /// <summary>
                /// Must be assigned by the caller; constructing ITR5Json does not create a
                /// Form_ITR5Json, so the defaults below only appear once an instance is set here.
                /// </summary>
                public Form_ITR5Json Form_ITR5 { get; set; }
                /// <summary>
                /// Every member carries an initializer, so a bare new Form_ITR5Json() already
                /// serializes with all five keys filled and callers need only override values that
                /// differ.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName { get; set; } = "ITR-5";
                    public string Description { get; set; } = "For firms, AOPs and BOIs";
                    public string AssessmentYear { get; set; } = "2021";
                    public string SchemaVer { get; set; } = "Ver1.0";
                    public string FormVer { get; set; } = "Ver1.0";
                }

                /// <summary>
                /// Holds the identity and filing-status blocks; like most sections here it has no
                /// null-ignore attribute, so leaving it unset writes a null rather than dropping
                /// the key.
                /// </summary>
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                public class PartA_GEN1Json
                {
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    public class OrgFirmInfoJson
                    {
                        /// <summary>
                        /// AssesseeNameJson is nested inside OrgFirmInfoJson, so code outside must
                        /// name it through the full chain of enclosing classes.
                        /// </summary>
                        public AssesseeNameJson AssesseeName { get; set; }
                        public class AssesseeNameJson
                        {
                            public string SurNameOrOrgName { get; set; }
                            public string OrgOldName { get; set; }
                            /// <summary>
                            /// Newtonsoft looks for a public bool method named ShouldSerialize plus
                            /// the exact property name and calls it before writing that property;
                            /// renaming OrgOldName without renaming this method silently disables
                            /// the check and the key is written again.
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
                        /// PAN and the other strings with no ShouldSerialize partner are always
                        /// written, including as null or "" when unset.
                        /// </summary>
                        public string PAN { get; set; }

                        public string LLPINissuedByMCA { get; set; }
                        /// <summary>
                        /// A value of " " passes this check, since IsNullOrEmpty treats only null
                        /// and the zero-length string as empty, so whitespace-only input is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            if (string.IsNullOrEmpty(LLPINissuedByMCA))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// No null-ignore attribute here, so an unassigned address is written as
                        /// "Address": null under default settings, unlike Phone inside it.
                        /// </summary>
                        public AddressJson Address { get; set; }

                        public string DateOFFormOrIncorp { get; set; }
                        public string DateofBusCommencement { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule as the other string checks: "" and null both
                        /// drop the key, any other text keeps it.
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            if ( string.IsNullOrEmpty(DateofBusCommencement))
                                return false;
                            else
                                return true;
                        }

                        public string StatusOrCompanyType { get; set; }
                        public string SubStatus { get; set; }
                        public bool ShouldSerializeSubStatus()
                        {
                            if ( string.IsNullOrEmpty(SubStatus))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Mixes three omission rules: strings dropped when null or empty, numbers
                        /// dropped when zero, and the Phone object dropped when null; fields with
                        /// none of these are always written.
                        /// </summary>
                        public class AddressJson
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
                            /// Stored as int, so an absent pin cannot be told apart from zero; the
                            /// check below treats 0 as "not supplied" and omits the key.
                            /// </summary>
                            public int PinCode { get; set; }
                            /// <summary>
                            /// Returns true for any non-zero value, including negatives: PinCode =
                            /// -1 is written, PinCode = 0 is not.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Dropped from output only when the reference is null; an assigned
                            /// PhoneJson is written in full, because PhoneJson has no
                            /// ShouldSerialize methods of its own.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }
                            public class PhoneJson
                            {
                                /// <summary>
                                /// Both are longs with no zero check, so a PhoneJson with STDcode 0
                                /// still produces "STDcode":0 in the output.
                                /// </summary>
                                public long STDcode { get; set; }
                                public long PhoneNo { get; set; }
                            }

                            /// <summary>
                            /// CountryCodeMobile and MobileNo have no ShouldSerialize partner, so
                            /// they are written even when 0, unlike the secondary pair that
                            /// follows.
                            /// </summary>
                            public long CountryCodeMobile { get; set; }
                            public long MobileNo { get; set; }
                            public long CountryCodeMobileNoSec { get; set; }
                            /// <summary>
                            /// The two secondary-mobile fields are checked independently:
                            /// CountryCodeMobileNoSec = 91 with MobileNoSec = 0 writes only the
                            /// country code key.
                            /// </summary>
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
                            /// EmailAddress is always written; only the secondary address is
                            /// subject to the null-or-empty omission below.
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
                    /// <summary>
                    /// Second child of PartA_GEN1, written after OrgFirmInfo; it has no null-ignore
                    /// attribute, so it appears as null if unset.
                    /// </summary>
                    public FilingStatusJson FilingStatus { get; set; }
                    public class FilingStatusJson
                    {
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        public class ReturnFileSecJson
                        {
                            /// <summary>
                            /// IncomeTaxSec has no zero check and is always written, even as 0,
                            /// whereas Form10IFAckNo further down is dropped at zero.
                            /// </summary>
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            /// <summary>
                            /// All the string checks in ReturnFileSecJson follow the same pattern,
                            /// so each optional key is emitted independently of the others.
                            /// </summary>
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (string.IsNullOrEmpty(NewTaxRegime))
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
                            /// <summary>
                            /// Zero means "no acknowledgement" here: Form10IFAckNo = 0 drops the
                            /// key, while Form10IFDate is judged separately by its own string
                            /// check.
                            /// </summary>
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (Form10IFAckNo!=0)
                                    return true;
                                else
                                    return false;
                            }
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
                        }

                        /// <summary>
                        /// These two flags have no ShouldSerialize partner and are therefore always
                        /// present in output, null or not.
                        /// </summary>
                        public string BusinessTrustFlag { get; set; }
                        public string InvstmntFundRefrdSec115UB { get; set; }

                        public long ReceiptNo { get; set; }
                        public bool ShouldSerializeReceiptNo()
                        {
                            // Written as an equality test against zero, but the outcome matches
                            // the other numeric checks: ReceiptNo 0 is omitted, any other value is
                            // written.
                            if (ReceiptNo == 0 )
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
                        /// <summary>
                        /// ResidentialStatus, ForeignExchangeFlag and StartUpDPIITFlag are always
                        /// written; only the recognition number after them is conditional.
                        /// </summary>
                        public string ResidentialStatus { get; set; }
                        public string ForeignExchangeFlag { get; set; }
                        public string StartUpDPIITFlag { get; set; }
                        public string RecgnNumAllottedByDPIIT { get; set; }
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// InterMinisterialCertFlag is always written, while CertificationNumber is
                        /// omitted when null or empty, so the flag can appear without the number.
                        /// </summary>
                        public string InterMinisterialCertFlag { get; set; }

                        public string CertificationNumber { get; set; }
                        public bool ShouldSerializeCertificationNumber()
                        {
                            if ( string.IsNullOrEmpty(CertificationNumber))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// The same null-or-empty rule applies to NRI_PE as to every other
                        /// conditional string in this class.
                        /// </summary>
                        public string NRI_PE { get; set; }
                        public bool ShouldSerializeNRI_PE()
                        {
                            if (string.IsNullOrEmpty(NRI_PE))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// FiiFpiFlag is always written; SebiRegnNo is dropped unless it holds
                        /// text.
                        /// </summary>
                        public string FiiFpiFlag { get; set; }
                        public string SebiRegnNo { get; set; }
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            if (string.IsNullOrEmpty(SebiRegnNo))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// The flag and the AssesseeRep object are independent: setting the flag
                        /// does not create the object, and a null AssesseeRep is simply left out of
                        /// the output.
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        /// <summary>
                        /// RepName, RepCapacity, RepAddress and RepPAN are always written once the
                        /// object exists; only RepAadhaar is conditional.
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
                                if(string.IsNullOrEmpty(RepAadhaar))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// PartnerInFirmFlg is always written; the PartnerInFirm details further
                        /// down are emitted only when that object is non-null, with nothing linking
                        /// the two.
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }

                        /// <summary>
                        /// Like the partner flag, this flag does not by itself create or suppress
                        /// the details object that follows; only a null reference suppresses it.
                        /// </summary>
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            /// <summary>
                            /// This list has no null-ignore attribute, so an assigned
                            /// HeldUnlistedEqShrPrYrJson with a null list writes
                            /// "HeldUnlistedEqShrPrYrDtls": null, and an empty list writes [].
                            /// </summary>
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public string CompanyType { get; set; }
                                public string PAN { get; set; }
                                /// <summary>
                                /// Each entry in the list is judged separately, so one company's
                                /// PAN can be written while another's is left out.
                                /// </summary>
                                public bool ShouldSerializePAN()
                                {
                                    if(string.IsNullOrEmpty(PAN))
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// Opening balance fields have no zero check and are always
                                /// written, e.g. OpngBalNumberOfShares = 0 gives
                                /// "OpngBalNumberOfShares":0.
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }
                                public long OpngBalCostOfAcquisition { get; set; }
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                /// <summary>
                                /// Acquisition-during-year and transfer counts are dropped at zero,
                                /// so a holding with no movement in the year carries only opening
                                /// and closing figures plus the identifying fields.
                                /// </summary>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if(ShrAcqDurYrNumberOfShares!=0)
                                        return true;
                                    else
                                        return false;
                                }
                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if(string.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    else
                                        return true;
                                }
                                public double FaceValuePerShare { get; set; }
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    // Exact comparison with 0.00: 0.0 and -0.0 are both treated as
                                    // zero and omitted, while a tiny value such as 0.001 is
                                    // written.
                                    if(FaceValuePerShare!=0.00)
                                        return true;
                                    else
                                        return false;
                                }
                                public double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if(IssuePricePerShare!=0.00)
                                        return true;
                                    else
                                        return false;
                                }
                                public double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if(PurchasePricePerShare!=0.00)
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// A transfer count of 0 drops this key, but
                                /// ShrTrnfSaleConsideration is checked on its own, so a non-zero
                                /// sale amount is written even with no share count.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if(ShrTrnfNumberOfShares!=0)
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// Same exact-zero test as the other double fields in this class.
                                /// </summary>
                                public double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if(ShrTrnfSaleConsideration!=0.00)
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// Closing balances are always written; the count is a long, while
                                /// the cost is a double and can carry a fraction such as 1500.5,
                                /// unlike the long opening cost.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }

                        /// <summary>
                        /// Omitted entirely when null; when present, its list is written as-is,
                        /// including as null or [] if unset or empty.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        public class PartnerInFirmJson
                        {
                            /// <summary>
                            /// Entries hold only NameOfFirm and PAN, with no omission checks, so
                            /// both keys appear for each entry even when empty.
                            /// </summary>
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                        }

                    }
                }

                /// <summary>
                /// Declared partial, so other declarations of PartA_GEN2Json can add members to the
                /// same class.
                /// </summary>
                public PartA_GEN2Json PartA_GEN2 { get; set; }
                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// LiableSec44AAflg and IncDclrdUs are always written; the three sales and
                    /// amount strings below are emitted only when they hold text.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public string IncDclrdUs { get; set; }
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
                    /// <summary>
                    /// LiableSec44ABflg is always written regardless of the conditional strings
                    /// around it.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }

                    /// <summary>
                    /// The flag is always written, while AuditInfo is omitted only when null;
                    /// setting one does not set the other.
                    /// </summary>
                    public string AuditedByAccountantFlg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    public class AuditInfoJson
                    {
                        public string AuditReportFurnishDate { get; set; }
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        /// <summary>
                        /// Only AudFrmRegNo and AudFrmAadhaar are conditional; the other auditor
                        /// fields are written even when null.
                        /// </summary>
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if(string.IsNullOrEmpty(AudFrmRegNo))
                                return false;
                            else
                                return true;
                        }
                        public string AudFrmPAN { get; set; }
                        public string AudFrmAadhaar { get; set; }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if(string.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AuditDate is always written once an AuditInfoJson is assigned, with no
                        /// emptiness check.
                        /// </summary>
                        public string AuditDate { get; set; }
                    }

                    /// <summary>
                    /// The flag is always written, while AuditDetails92E, holding a single
                    /// DateOfAudit, is omitted only when null.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }
                    }

                    public string AccountAuditFlag { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore tests only for null, so an empty list still
                    /// serializes as "AuditDetails": [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    
                    /// <summary>
                    /// The same rule applies here: null drops the key, an empty list is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                    public string PrevYrMemPartChange { get; set; }
                    /// <summary>
                    /// The string is dropped when null or empty, while PrevYrMemPart below is
                    /// dropped only when null, so either can appear without the other.
                    /// </summary>
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// These remaining PartA_GEN2 members are all optional objects or lists, left
                    /// out of the output whenever they are null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartJson PrevYrMemPart { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                }

                /// <summary>
                /// From here the ITR5Json members are the remaining sections; those marked with
                /// NullValueHandling.Ignore vanish when null, and the unmarked ones are written as
                /// null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// Balance sheet, manufacturing, trading, profit and loss and other-information
                /// sections have no null-ignore attribute, so each is written as a key even when
                /// unassigned.
                /// </summary>
                public PARTA_BSJson PARTA_BS { get; set; }
                public ManufacturingAccountJson ManufacturingAccount { get; set; }
                public TradingAccountJson TradingAccount { get; set; }
                public PARTA_PLJson PARTA_PL { get; set; }
                public PARTA_OIJSon PARTA_OI { get; set; }
                /// <summary>
                /// A property-level NullValueHandling overrides the serializer-wide setting, so
                /// this key is left out when null even if the caller serializes with
                /// NullValueHandling.Include.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// CorpScheduleBP through ScheduleCG carry no attribute and are always written, as
                /// null when not assigned.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP { get; set; }
                public ScheduleDPMJson ScheduleDPM { get; set; }
                public ScheduleDOAJson ScheduleDOA { get; set; }
                public ScheduleDEPJson ScheduleDEP { get; set; }
                public ScheduleDCGJson ScheduleDCG { get; set; }
                public ScheduleESRJson ScheduleESR { get; set; }
                /// <summary>
                /// The 112A and 115AD sections that follow are marked to ignore null, unlike
                /// ScheduleCG before them.
                /// </summary>
                public ScheduleCGJson ScheduleCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD { get; set; }
                public ScheduleOSJson ScheduleOS { get; set; }
                public ScheduleCYLAJson ScheduleCYLA { get; set; }
                public ScheduleBFLAJson ScheduleBFLA { get; set; }
                public ScheduleCFLJson ScheduleCFL { get; set; }
                /// <summary>
                /// ITRScheduleUD is always written; the schedules after it are mostly null-ignored,
                /// apart from ScheduleVIA.
                /// </summary>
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
                /// ScheduleVIA has no attribute and is written as null if unset, unlike the
                /// deduction schedules around it.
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
                /// A hyphen is not legal in a C# identifier, so the JSON key "PartB-TI" is mapped
                /// onto PartB_TI; the rename applies both when writing and when reading.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI has no attribute, so it keeps its C# name in the JSON and is written
                /// even when null.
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
                /// Combines a rename to "PartB-ATI" with null omission, so when the property is
                /// null neither the hyphenated key nor its value is written.
                /// </summary>
                [JsonProperty("PartB-ATI", NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// Last member of ITR5Json and null-ignored, so an unset Verification leaves no key
                /// at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification { get; set; }
            }
        }
        /// <summary>
        /// Entry point of the tree: serializing an ITR5UMainJson yields an object with the single
        /// key "ITR", written as null unless an ITRJson is assigned.
        /// </summary>
        public ITRJson ITR { get; set; }
    }
}
