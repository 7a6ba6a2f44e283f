/*
 * Declares nested data classes that Newtonsoft.Json (Json.NET) turns into JSON. They cover the
 * FilingStatus part of PartA_GEN1, the whole PartA_GEN2 section and part of PARTA_BS, all nested
 * under ITR5_26MainJson.ITRJson.ITR5Json. The classes only store values; the output rules come
 * from Json.NET conventions. Each public ShouldSerializeX method is found by name and called while
 * writing to decide whether property X appears at all, and [JsonProperty] attributes rename keys
 * or drop nulls. Many string properties are left out when null or "", and many numeric ones when
 * 0, so an unset field and an explicit empty or zero value give the same output. Several classes
 * are partial, so members of the same types can come from other files and merge at compile time.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region ITR26
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartA_GEN1Json
                {
                    public partial class FilingStatusJson //PartA_GEN1
                    {
                        /// <summary>
                        /// OptingTaxation115BAEYes and OptingTaxation115BAENo are separate strings,
                        /// and nothing here makes them mutually exclusive, so both keys are written
                        /// if a caller fills both.
                        /// </summary>
                        public string OptingTaxation115BAEYes { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize plus the
                        /// property name, and calls it during serialization; false leaves the key
                        /// out entirely rather than writing null or "". Only null and "" are
                        /// dropped, so a whitespace string such as " " passes IsNullOrEmpty and is
                        /// written. The same rule holds for every string ShouldSerialize method
                        /// below.
                        /// </summary>
                        public bool ShouldSerializeOptingTaxation115BAEYes()
                        {
                            if (String.IsNullOrEmpty(this.OptingTaxation115BAEYes))
                                return false;
                            return true;
                        }

                        public string OptingTaxation115BAENo { get; set; }
                        public bool ShouldSerializeOptingTaxation115BAENo()
                        {
                            if (String.IsNullOrEmpty(this.OptingTaxation115BAENo))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// C# identifiers cannot start with a digit, so the property carries a Sec
                        /// prefix and this attribute restores the JSON key beginning with 115;
                        /// removing the attribute would change the written key to the property
                        /// name.
                        /// </summary>
                        [JsonProperty("115BAEReturnFiling_24_25")]
                        public string Sec115BAEReturnFiling_24_25 { get; set; }
                        /// <summary>
                        /// Json.NET matches ShouldSerialize methods against the C# property name,
                        /// not the JSON key, so this method must stay named after
                        /// Sec115BAEReturnFiling_24_25 for the filter to apply.
                        /// </summary>
                        public bool ShouldSerializeSec115BAEReturnFiling_24_25()
                        {
                            if (String.IsNullOrEmpty(this.Sec115BAEReturnFiling_24_25))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// The attribute drops only a null reference; a non-null PartnerInFirm
                        /// whose list is null or empty is still written as an object.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }

                        public string OptOutNewTaxRegime { get; set; }
                        public bool ShouldSerializeOptOutNewTaxRegime()
                        {
                            if (String.IsNullOrEmpty(this.OptOutNewTaxRegime))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// Dates are held as plain strings, so nothing here parses or checks their
                        /// format and the text is written exactly as assigned.
                        /// </summary>
                        public string Form10IEADate { get; set; }
                        public bool ShouldSerializeForm10IEADate()
                        {
                            if (String.IsNullOrEmpty(this.Form10IEADate))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// For these long acknowledgement numbers 0 acts as the unset marker: an
                        /// object whose number was never assigned produces no key, and a real value
                        /// of 0 can never be emitted.
                        /// </summary>
                        public long Form10IEAAckNo { get; set; }
                        public bool ShouldSerializeForm10IEAAckNo()
                        {
                            if (this.Form10IEAAckNo == 0)
                                return false;
                            else
                                return true;
                        }
                        public string Form10IFADate { get; set; }
                        public bool ShouldSerializeForm10IFADate()
                        {
                            if (String.IsNullOrEmpty(this.Form10IFADate))
                                return false;
                            return true;
                        }
                        public long Form10IFAAckNo { get; set; }
                        public bool ShouldSerializeForm10IFAAckNo()
                        {
                            if (this.Form10IFAAckNo == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// A null LEIDtls is dropped here, but an instance whose two fields are
                        /// both empty is still written as {}, because this check only looks at the
                        /// reference.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public LEIDtlsJSon LEIDtls { get; set; }
                        /// <summary>
                        /// Filtered like the other date strings, so the due date key appears only
                        /// when a non-empty string is set.
                        /// </summary>
                        public string ItrFilingDueDate { get; set; }

                        public bool ShouldSerializeItrFilingDueDate()
                        {
                            if (String.IsNullOrEmpty(this.ItrFilingDueDate))
                                return false;
                            return true;
                        }


                        /// <summary>
                        /// Groups section and regime-choice fields. IncomeTaxSec has no
                        /// ShouldSerialize method, so it is always written, including as 0, while
                        /// each other field in this class drops out when empty or 0.
                        /// </summary>
                        public class ReturnFileSecJson  //PartA_GEN1
                        {
                            public long IncomeTaxSec { get; set; }
                            public string NewTaxRegime { get; set; }
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                if (String.IsNullOrEmpty(this.NewTaxRegime))
                                    return false;
                                return true;
                            }

                            /// <summary>
                            /// OptingNewTaxRegime is an int where 0 means not set and is omitted;
                            /// any nonzero value, negatives included, is written.
                            /// </summary>
                            public int OptingNewTaxRegime { get; set; }
                            public bool ShouldSerializeOptingNewTaxRegime()
                            {
                                if (this.OptingNewTaxRegime == 0)
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Section115BADAY follows the same empty-string rule; its value is
                            /// written verbatim with no check against OptingNewTaxRegime or
                            /// NewTaxRegime.
                            /// </summary>
                            public string Section115BADAY { get; set; }
                            public bool ShouldSerializeSection115BADAY()
                            {
                                if (String.IsNullOrEmpty(this.Section115BADAY))
                                    return false;
                                return true;
                            }
                            public string Form10IFDate { get; set; }
                            public bool ShouldSerializeForm10IFDate()
                            {
                                if (String.IsNullOrEmpty(this.Form10IFDate))
                                    return false;
                                return true;
                            }

                            public long Form10IFAckNo { get; set; }
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                if (this.Form10IFAckNo == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public string NoticeNo { get; set; }
                            public bool ShouldSerializeNoticeNo()
                            {
                                if (String.IsNullOrEmpty(this.NoticeNo))
                                    return false;
                                return true;
                            }
                            public string NoticeDate { get; set; }
                            public bool ShouldSerializeNoticeDate()
                            {
                                if (String.IsNullOrEmpty(this.NoticeDate))
                                    return false;
                                return true;
                            }
                        }
                        /// <summary>
                        /// RepName has no ShouldSerialize method, so it is written even when null
                        /// or empty, while the email and both phone parts drop out when empty or 0.
                        /// </summary>
                        public class AssesseeRepJson
                        {
                            public string RepName { get; set; }
                            public string RepEmailID { get; set; }
                            public bool ShouldSerializeRepEmailID()
                            {
                                if (String.IsNullOrEmpty(this.RepEmailID))
                                    return false;
                                return true;
                            }
                            /// <summary>
                            /// The country code and the mobile number are separate longs, each
                            /// dropped on its own at 0, so one can appear without the other; as
                            /// longs they cannot keep leading zeros.
                            /// </summary>
                            public long CountryCodeRepMobileNo { get; set; }
                            public bool ShouldSerializeCountryCodeRepMobileNo()
                            {
                                if (this.CountryCodeRepMobileNo == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public long RepMobileNo { get; set; }
                            public bool ShouldSerializeRepMobileNo()
                            {
                                if (this.RepMobileNo == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Wraps the list so the JSON nests it as PartnerInFirm: {
                        /// PartnerInFirmDtls: [...] }. NameOfFirm and PAN in each entry carry no
                        /// filter, so they are written even when null.
                        /// </summary>
                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }
                                public string PAN { get; set; }
                            }
                        }

                        /// <summary>
                        /// In each entry the opening and closing balance fields are always written,
                        /// including 0, whereas the company details, acquisition, price and
                        /// transfer fields drop out when empty or 0.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany { get; set; }
                                public bool ShouldSerializeNameOfCompany()
                                {
                                    if (String.IsNullOrEmpty(this.NameOfCompany))
                                        return false;
                                    return true;
                                }
                                public string CompanyType { get; set; }
                                public bool ShouldSerializeCompanyType()
                                {
                                    if (String.IsNullOrEmpty(this.CompanyType))
                                        return false;
                                    return true;
                                }
                                public string PAN { get; set; }
                                public bool ShouldSerializePAN()
                                {
                                    if (String.IsNullOrEmpty(this.PAN))
                                        return false;
                                    return true;
                                }
                                public long OpngBalNumberOfShares { get; set; }

                                public long OpngBalCostOfAcquisition { get; set; }

                                /// <summary>
                                /// A count of 0 for shares acquired during the year removes this
                                /// key, so a row with no acquisitions writes only the balance
                                /// fields and whatever other non-empty fields it has.
                                /// </summary>
                                public long ShrAcqDurYrNumberOfShares { get; set; }
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (this.ShrAcqDurYrNumberOfShares == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                public string DateOfSubscrPurchase { get; set; }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (String.IsNullOrEmpty(this.DateOfSubscrPurchase))
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// For double fields the test is an exact comparison with 0, so 0.0
                                /// and -0.0 are omitted while any nonzero value, however small (for
                                /// example 0.001), is written.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (this.FaceValuePerShare == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                public double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (this.IssuePricePerShare == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                public double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (this.PurchasePricePerShare == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// The transfer count and the sale consideration are filtered
                                /// independently, so a row can carry a consideration without a
                                /// share count or the reverse.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (this.ShrTrnfNumberOfShares == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                public double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (this.ShrTrnfSaleConsideration == 0)
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// Closing balances are not derived here from opening, acquired and
                                /// transferred figures. With 100 opening, 50 acquired and 30
                                /// transferred, the written closing count is whatever the caller
                                /// assigned, not a computed 120.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }

                                /// <summary>
                                /// ClsngBalCostOfAcquisition is a double while
                                /// OpngBalCostOfAcquisition is a long, so the opening cost holds
                                /// whole units only and the closing cost can carry fractions.
                                /// </summary>
                                public double ClsngBalCostOfAcquisition { get; set; }

                            }
                        }
                        /// <summary>
                        /// Both fields drop out when empty, so an instance with nothing set
                        /// serializes as {} under the LEIDtls key rather than disappearing.
                        /// </summary>
                        public class LEIDtlsJSon
                        {
                            public string LEINumber { get; set; }
                            public bool ShouldSerializeLEINumber()
                            {
                                if (string.IsNullOrEmpty(this.LEINumber))
                                    return false;
                                else
                                    return true;
                            }
                            public string ValidUptoDate { get; set; }
                            public bool ShouldSerializeValidUptoDate()
                            {
                                if (string.IsNullOrEmpty(this.ValidUptoDate))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }

                /// <summary>
                /// Unlike its enclosing classes this one is not partial, so its members are all
                /// declared here. Each flag string and its related detail object are set
                /// independently, and nothing in this class ties a flag value to whether the
                /// matching details are present.
                /// </summary>
                public class PartA_GEN2Json
                {
                    /// <summary>
                    /// Flag strings are written as assigned; only null and "" are filtered, so any
                    /// other text goes straight into the output unchecked.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public bool ShouldSerializeLiableSec44AAflg()
                    {
                        if (String.IsNullOrEmpty(this.LiableSec44AAflg))
                            return false;
                        return true;
                    }

                    public string IncDclrdUs { get; set; }
                    public bool ShouldSerializeIncDclrdUs()
                    {
                        if (String.IsNullOrEmpty(this.IncDclrdUs))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// TotalSalesExcOneCr is a string flag, not an amount, and it is filtered like
                    /// the other flags.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (String.IsNullOrEmpty(this.TotalSalesExcOneCr))
                            return false;
                        return true;
                    }

                    public string AgrOFAllAmtsRcvd { get; set; }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (String.IsNullOrEmpty(this.AgrOFAllAmtsRcvd))
                            return false;
                        return true;
                    }

                    public string AgrOFAllPayMade { get; set; }
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (String.IsNullOrEmpty(this.AgrOFAllPayMade))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg has no ShouldSerialize method, so unlike its neighbours it
                    /// is written even when unset, as null or "" depending on the assigned value
                    /// and the serializer's null handling.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }

                    public string Cndnfor44AB { get; set; }
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (String.IsNullOrEmpty(this.Cndnfor44AB))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// BiiDetails is dropped only when null. Its four string fields have no filter,
                    /// so any instance writes all four keys, with null for unset ones unless the
                    /// serializer's settings drop nulls.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BiiDetailsJSon BiiDetails { get; set; }


                    /// <summary>
                    /// The attribute drops this flag only when null, so an empty string is still
                    /// written as ""; AccountAuditFlag below also has a ShouldSerialize method and
                    /// drops "" as well.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }

                    /// <summary>
                    /// Each property is renamed because keys such as 44AD start with a digit, which
                    /// a C# identifier cannot.
                    /// </summary>
                    public class BiiDetailsJSon
                    {
                        [JsonProperty("44AD")]
                        public string Us44AD { get; set; }

                        [JsonProperty("44ADA")]
                        public string Us44ADA { get; set; }

                        [JsonProperty("44AE")]
                        public string Us44AE { get; set; }

                        [JsonProperty("44BB")]
                        public string Us44BB { get; set; }
                    }

                    /*------- Audit Info ---------*/
                    public string LiableSec92Eflg { get; set; }
                    /// <summary>
                    /// LiableSec92Eflg and AuditDetails92E are filtered separately, so the flag can
                    /// appear without details and details without the flag.
                    /// </summary>
                    public bool ShouldSerializeLiableSec92Eflg()
                    {
                        if (String.IsNullOrEmpty(this.LiableSec92Eflg))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// Written only when non-null; inside it the audit date drops out when empty
                    /// and AckNum92E when 0, so an untouched instance writes {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }

                    /// <summary>
                    /// Two rules combine here: the attribute skips null and the method skips null
                    /// and "", so the key appears only for a non-empty string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AccountAuditFlag { get; set; }
                    public bool ShouldSerializeAccountAuditFlag()
                    {
                        if (String.IsNullOrEmpty(this.AccountAuditFlag))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// A null list is dropped, but an empty list is written as [], since the
                    /// attribute does not look at list contents.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }

                    /// <summary>
                    /// In each entry, AuditReportSection and AuditReportDate are always written,
                    /// while the act, other-act and flag fields drop out when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }

                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }
                        public bool ShouldSerializeDateOfAudit()
                        {
                            if (String.IsNullOrEmpty(this.DateOfAudit))
                                return false;
                            return true;
                        }

                        public long AckNum92E { get; set; }
                        public bool ShouldSerializeAckNum92E()
                        {
                            if (this.AckNum92E == 0)
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Each field here has a ShouldSerialize method, so an instance with nothing
                    /// set writes {} while the parent still emits the AuditInfo key.
                    /// </summary>
                    public class AuditInfoJson
                    {
                        public string AuditReportFurnishDate { get; set; }
                        public bool ShouldSerializeAuditReportFurnishDate()
                        {
                            if (String.IsNullOrEmpty(this.AuditReportFurnishDate))
                                return false;
                            return true;
                        }

                        public string AudFrmName { get; set; }
                        public bool ShouldSerializeAudFrmName()
                        {
                            if (String.IsNullOrEmpty(this.AudFrmName))
                                return false;
                            return true;
                        }

                        public string AudFrmPAN { get; set; }
                        public bool ShouldSerializeAudFrmPAN()
                        {
                            if (String.IsNullOrEmpty(this.AudFrmPAN))
                                return false;
                            return true;
                        }

                        public string AudFrmAadhaar { get; set; }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (String.IsNullOrEmpty(this.AudFrmAadhaar))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// AckNum44AB is filtered at 0 like the other acknowledgement numbers, so a
                        /// furnish date can be written without any number.
                        /// </summary>
                        public long AckNum44AB { get; set; }
                        public bool ShouldSerializeAckNum44AB()
                        {
                            if (this.AckNum44AB == 0)
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// No filters or attributes at all: every field of each entry is written,
                    /// strings as null when unset unless the serializer drops nulls, and AckNumOth
                    /// as 0.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public string AuditedSection { get; set; }
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                        public long AckNumOth { get; set; }
                    }
                    public class AuditReportDetailsJson
                    {
                        /// <summary>
                        /// AuditReportAct and AuditReportActOthers are filtered separately, so an
                        /// entry can carry either, both or neither.
                        /// </summary>
                        public string AuditReportAct { get; set; }
                        public bool ShouldSerializeAuditReportAct()
                        {
                            if (string.IsNullOrEmpty(this.AuditReportAct))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportActOthers { get; set; }
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(this.AuditReportActOthers))
                                return false;
                            else
                                return true;
                        }
                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public bool ShouldSerializeOtherITActFlag()
                        {
                            if (string.IsNullOrEmpty(this.OtherITActFlag))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportDate { get; set; }
                    }


                    /// <summary>
                    /// PrevYrMemPartChange is a flag string kept apart from the PrevYrMemPart
                    /// details below; setting one does not set or clear the other.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (String.IsNullOrEmpty(this.PrevYrMemPartChange))
                            return false;
                        return true;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartTypeJson PrevYrMemPart { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls { get; set; }

                    /// <summary>
                    /// Wraps the list so the JSON nests it as PrevYrMemPart: { PrevYrMemPartDtls:
                    /// [...] } instead of putting the array directly under PrevYrMemPart.
                    /// </summary>
                    public class PrevYrMemPartTypeJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// Declared beside its wrapper rather than inside it, so code refers to it as
                    /// PartA_GEN2Json.PrevYrMemPartDtlsJson.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }
                        public bool ShouldSerializePartnerName()
                        {
                            if (String.IsNullOrEmpty(this.PartnerName))
                                return false;
                            return true;
                        }

                        public string AdmRet { get; set; }
                        public bool ShouldSerializeAdmRet()
                        {
                            if (String.IsNullOrEmpty(this.AdmRet))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// AdmRetDate, SharePercentage and RemunerationpaidAmt have no
                        /// ShouldSerialize method and are always written. SharePercentage is a
                        /// double, so fractions such as 33.33 are kept.
                        /// </summary>
                        public string AdmRetDate { get; set; }

                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(this.PAN))
                                return false;
                            return true;
                        }

                        public long RemunerationpaidAmt { get; set; }
                    }

                    /// <summary>
                    /// Rules are mixed here. PartnerForeignCompFlg and the PAN, Aadhaar, LLP and
                    /// Status fields drop out when empty, while the names, percentages,
                    /// remuneration, interest rate and address are always written.
                    /// </summary>
                    public class PartnerOrMemberInfoJson
                    {
                        public string PartnerForeignCompFlg { get; set; }
                        public bool ShouldSerializePartnerForeignCompFlg()
                        {
                            if (String.IsNullOrEmpty(this.PartnerForeignCompFlg))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// PercentageOfShareForeignComp has no filter, so it is written as 0 even
                        /// when PartnerForeignCompFlg is empty and therefore omitted.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }

                        public string TotIncFrmMemberOfAop { get; set; }

                        public string PartnerOrMemberName { get; set; }

                        /// <summary>
                        /// The address property has no attribute, so a null address follows the
                        /// serializer's null setting instead of being dropped.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }

                            public string CityOrTownOrDistrict { get; set; }

                            public string StateCode { get; set; }

                            public string CountryCode { get; set; }

                            /// <summary>
                            /// PinCode drops at 0 and ZipCode when empty, so an address can carry
                            /// either, both or neither; as a long, PinCode cannot keep leading
                            /// zeros.
                            /// </summary>
                            public long PinCode { get; set; }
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
                                return true;
                            }
                        }

                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(this.PAN))
                                return false;
                            return true;
                        }

                        public string AadhaarCardNo { get; set; }
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (String.IsNullOrEmpty(this.AadhaarCardNo))
                                return false;
                            return true;
                        }

                        public string AadhaarEnrolmentId { get; set; }
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (String.IsNullOrEmpty(this.AadhaarEnrolmentId))
                                return false;
                            return true;
                        }

                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (String.IsNullOrEmpty(this.LLPIdentificationNo))
                                return false;
                            return true;
                        }

                        public string Status { get; set; }
                        public bool ShouldSerializeStatus()
                        {
                            if (String.IsNullOrEmpty(this.Status))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// RemunerationPaid is a long, holding whole amounts only, while
                        /// RateOfInterest is a double; both are written even when 0.
                        /// </summary>
                        public long RemunerationPaid { get; set; }

                        public double RateOfInterest { get; set; }
                    }

                    /// <summary>
                    /// The share and business-income flags are always written, while the remaining
                    /// five flags drop out when empty.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public string PvtDiscTrustShareFlg { get; set; }

                        public string PvtDiscTrustBusIncFlg { get; set; }

                        public string PvtDiscTrustWillFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (String.IsNullOrEmpty(this.PvtDiscTrustWillFlg))
                                return false;
                            return true;
                        }

                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (String.IsNullOrEmpty(this.PvtDiscTrustBasicFlg))
                                return false;
                            return true;
                        }

                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (String.IsNullOrEmpty(this.PvtDiscTrustReceivableFlg))
                                return false;
                            return true;
                        }

                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (String.IsNullOrEmpty(this.PvtDiscTrustRelativesFlg))
                                return false;
                            return true;
                        }

                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (String.IsNullOrEmpty(this.PvtDiscTrustBusProfFlg))
                                return false;
                            return true;
                        }
                    }

                    /// <summary>
                    /// Each NatureOfBusiness entry always writes Code, while TradeName1 and
                    /// Description drop out when empty.
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        public class NatureOfBusinessJson
                        {
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            public bool ShouldSerializeTradeName1()
                            {
                                if (String.IsNullOrEmpty(this.TradeName1))
                                    return false;
                                return true;
                            }
                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                if (String.IsNullOrEmpty(this.Description))
                                    return false;
                                return true;
                            }
                        }
                    }

                    /// <summary>
                    /// All five fields are always written, SrlNoOfChaln and Amount as 0 when unset.
                    /// BSRCode is a string, so any leading zeros it has survive.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }

                        public string NameBankBranch { get; set; }

                        public string BSRCode { get; set; }

                        public long SrlNoOfChaln { get; set; }

                        public long Amount { get; set; }
                    }
                }
                public partial class PARTA_BSJson
                {
                    /// <summary>
                    /// FundSrc and FundApply have no attribute, so a null value follows the
                    /// serializer's null setting, whereas a null NoBooksOfAccBS is always dropped.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }

                    public FundApplyJson FundApply { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }

                    /// <summary>
                    /// Sub-groups and totals sit side by side, and no Tot value is computed from
                    /// its parts here; the caller sets each total, for example TotFundSrc alongside
                    /// the members, loans, deferred tax and advances.
                    /// </summary>
                    public class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }

                        public LoanFundsJson LoanFunds { get; set; }

                        /// <summary>
                        /// DeferredTax and every other number in this balance-sheet part lack
                        /// ShouldSerialize methods, so they are written even when 0, unlike the
                        /// filtered acknowledgement numbers above.
                        /// </summary>
                        public long DeferredTax { get; set; }

                        public AdvancesJson Advances { get; set; }

                        public long TotFundSrc { get; set; }


                        public class PartnerOrMemberFundJson
                        {
                            public long PartnerOrMemberCap { get; set; }

                            public ResrNSurpJson ResrNSurp { get; set; }

                            public long TotPartnerOrMemberFund { get; set; }

                            /// <summary>
                            /// TotResrNSurp is stored, not summed. With RevResr 10, CapResr 20 and
                            /// the rest 0, the written total is whatever the caller assigned, not a
                            /// computed 30.
                            /// </summary>
                            public class ResrNSurpJson
                            {
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                public long TotResrNSurp { get; set; }
                            }
                        }
                        public class LoanFundsJson
                        {
                            public SecrLoanJson SecrLoan { get; set; }
                            /// <summary>
                            /// SecrLoanJson and UnsecrLoanJson each declare their own nested
                            /// RupeeLoanJson. They share a simple name but are distinct types with
                            /// different fields, so code must use the right qualified one.
                            /// </summary>
                            public class SecrLoanJson
                            {
                                public long ForeignCurrLoan { get; set; }

                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotSecrLoan { get; set; }

                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }

                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            /// <summary>
                            /// This class names its foreign-currency field ForeignCurrencyLoans
                            /// while SecrLoanJson uses ForeignCurrLoan; keys follow the property
                            /// names, so the two objects write different key spellings.
                            /// </summary>
                            public class UnsecrLoanJson
                            {
                                public long ForeignCurrencyLoans { get; set; }

                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotUnSecrLoan { get; set; }

                                /// <summary>
                                /// Unlike the secured variant, this RupeeLoanJson adds
                                /// FrmPersonSpcfdUs40A2b between FrmBank and FrmOthrs.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }
                            public long TotLoanFund { get; set; }
                        }
                        /// <summary>
                        /// Reuses the FrmPersonSpcfdUs40A2b name but spells the other-sources field
                        /// FrmOthers, not FrmOthrs as in the loan classes, and the JSON key follows
                        /// that spelling.
                        /// </summary>
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                    }
                    /// <summary>
                    /// Appears only when the parent's reference is non-null; once present, all four
                    /// amounts are written, including 0.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }

                        public long TotSundryCrdAmt { get; set; }

                        public long TotStkInTradAmt { get; set; }

                        public long CashBalAmt { get; set; }
                    }
                }
            }
        }
    }
    #endregion ITR26
}
