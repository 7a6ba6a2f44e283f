/*
 * Defines nested classes that Newtonsoft.Json turns into, and reads back from, one nested JSON
 * document; each class maps to a JSON object and each property to one key. Optional keys are
 * handled in two ways: public bool ShouldSerializeX methods, which Json.NET finds by name and
 * calls to decide whether to write property X, and JsonProperty attributes with
 * NullValueHandling.Ignore, which drop a property whose value is null. The ShouldSerialize methods
 * here treat numeric zero, or a null or empty string, as absent, so those leave no key in the
 * output. Properties with neither mechanism are written as they stand, zeros and nulls included,
 * under default serializer settings. No method here computes or checks any value: the Tot fields,
 * flags and dates are set by the caller and only carried through.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartA_GEN1Json
                {
                    public partial class FilingStatusJson
                    {
                        public partial class HeldUnlistedEqShrPrYrJson
                        {
                            public partial class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                /// <summary>
                                /// Written only when nonzero: the paired method below returns false
                                /// for 0, so 0.0 leaves no FaceValuePerShare key while 10.0 is
                                /// written. On reading, a missing key leaves the default 0, so
                                /// absent and zero cannot be told apart afterwards.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }
                                /// <summary>
                                /// Json.NET pairs this method with the property by its name,
                                /// ShouldSerialize plus the property name, and calls it on each
                                /// write. If either name is changed and not the other, the pairing
                                /// is lost with no error, and the property is then written even at
                                /// 0.
                                /// </summary>
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    // Exact equality on a double: -0.0 also equals 0 and is
                                    // omitted, while a small value such as 0.001 is not equal and
                                    // is written.
                                    if (FaceValuePerShare == 0)
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// Same zero rule as FaceValuePerShare: a 0 issue price is left out
                                /// of the JSON, and any other value is written.
                                /// </summary>
                                public double IssuePricePerShare { get; set; }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare == 0)
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// Same zero rule: a PurchasePricePerShare of 0 produces no key.
                                /// </summary>
                                public double PurchasePricePerShare { get; set; }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare == 0)
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// A long count, omitted at 0: transferring 0 shares looks the same
                                /// in the output as leaving the field unset.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares == 0)
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// Omitted at exactly 0, like the other per-share amounts above.
                                /// </summary>
                                public double ShrTrnfSaleConsideration { get; set; }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration == 0)
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// Neither ClsngBal field has a ShouldSerialize method, so both are
                                /// always written, as 0 and 0.0 when unset, unlike the guarded
                                /// fields above them.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }
                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }
                        /// <summary>
                        /// Both strings are optional in the output, so an instance with both null
                        /// or empty is written as an empty object {}.
                        /// </summary>
                        public class LEIDtlsJSon
                        {
                            /// <summary>
                            /// An empty string counts as absent here, but a whitespace string such
                            /// as " " is not empty and is written as it is.
                            /// </summary>
                            public string LEINumber { get; set; }
                            public bool ShouldSerializeLEINumber()
                            {
                                if (string.IsNullOrEmpty(LEINumber))
                                    return false;
                                return true;
                            }
                            public string ValidUptoDate { get; set; }
                            /// <summary>
                            /// ValidUptoDate is a plain string, so no date is parsed or format
                            /// checked here; any non-empty text is written verbatim.
                            /// </summary>
                            public bool ShouldSerializeValidUptoDate()
                            {
                                if (string.IsNullOrEmpty(ValidUptoDate))
                                    return false;
                                return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Uses both omission mechanisms. String flags have ShouldSerialize methods that
                /// also drop empty strings. Nested objects and lists carry
                /// NullValueHandling.Ignore, which drops only null, so an empty list is still
                /// written as [] and an empty nested object as {}.
                /// </summary>
                public class PartA_GEN2Json
                {
                    /// <summary>
                    /// Dropped when null or empty; any other text, including " ", is written.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }
                    public bool ShouldSerializeLiableSec44AAflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec44AAflg))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Same empty-string rule as LiableSec44AAflg.
                    /// </summary>
                    public string IncDclrdUs { get; set; }
                    public bool ShouldSerializeIncDclrdUs()
                    {
                        if (string.IsNullOrEmpty(IncDclrdUs))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Held as a string, not a number, so the value is written exactly as given and
                    /// the rule for omitting it is the empty-string test, not a zero test.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Also a string despite holding an amount; an empty string omits the key,
                    /// while "0" is not empty and is written.
                    /// </summary>
                    public string AgrOFAllAmtsRcvd { get; set; }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Same string rule as AgrOFAllAmtsRcvd.
                    /// </summary>
                    public string AgrOFAllPayMade { get; set; }
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg is the only string property of this class with neither a
                    /// ShouldSerialize method nor an attribute, so under default settings a null
                    /// value is written as null rather than left out.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }
                    /// <summary>
                    /// Omitted when null or empty, whatever LiableSec44ABflg holds; nothing here
                    /// links the two.
                    /// </summary>
                    public string Cndnfor44AB { get; set; }
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (string.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// A null BiiDetails leaves the key out. A non-null instance is written in
                    /// full: its four strings are written even when null, because BiiDetailsJSon
                    /// has no omission rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BiiDetailsJSon BiiDetails { get; set; }
                    public class BiiDetailsJSon
                    {
                        /// <summary>
                        /// A C# identifier cannot start with a digit, so the attribute sets the
                        /// JSON key; code uses Us44AD while the JSON holds "44AD", in both writing
                        /// and reading.
                        /// </summary>
                        [JsonProperty("44AD")]
                        public string Us44AD { get; set; }
                        [JsonProperty("44ADA")]
                        public string Us44ADA { get; set; }
                        [JsonProperty("44AE")]
                        public string Us44AE { get; set; }
                        [JsonProperty("44BB")]
                        public string Us44BB { get; set; }
                    }
                    /// <summary>
                    /// Only null is dropped; an empty string is written as "", unlike the flags
                    /// guarded by ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }
                    /// <summary>
                    /// Omitted only when null; a non-null AuditInfoJson is written with its
                    /// unguarded members present even if they are null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    /// <summary>
                    /// Dropped when null or empty, by the paired method.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }
                    public bool ShouldSerializeLiableSec92Eflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec92Eflg))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Null omits the key; a non-null instance omits its own members only through
                    /// their ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }
                        public bool ShouldSerializeDateOfAudit()
                        {
                            if (string.IsNullOrEmpty(DateOfAudit))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Held as a number, so leading zeros in the source text are not kept; 0
                        /// means unset and the method below drops it.
                        /// </summary>
                        public long AckNum92E { get; set; }
                        public bool ShouldSerializeAckNum92E()
                        {
                            if (AckNum92E == 0)
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Guarded twice: the attribute drops null and the method drops null or empty,
                    /// so in effect any null or empty value is omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AccountAuditFlag { get; set; }
                    public bool ShouldSerializeAccountAuditFlag()
                    {
                        if (string.IsNullOrEmpty(AccountAuditFlag))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Null omits the key. An empty list is written as [], and every element is
                    /// written in full, since AuditDetailsJson has no omission rules of its own.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    /// <summary>
                    /// Null omits the key; in each element, only the three properties with
                    /// ShouldSerialize methods can be left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                    /// <summary>
                    /// Omitted when null or empty; PrevYrMemPart below is governed separately and
                    /// may be present either way.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Null omits the key; a non-null wrapper whose inner list is null writes that
                    /// inner list as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartTypeJson PrevYrMemPart { get; set; }
                    /// <summary>
                    /// Null omits the key; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    /// <summary>
                    /// Null omits the key; see PvtDiscretioneryTrustJson for which of its flags can
                    /// be left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    /// <summary>
                    /// Null omits the key; a non-null instance always carries its NatureOfBusiness
                    /// key, as null if the list is unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    /// <summary>
                    /// Null omits the key; a non-null instance writes all five of its members,
                    /// zeros and nulls included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls { get; set; }

                    /// <summary>
                    /// Only AudFrmRegNo, AudFrmAadhaar, AckNum44AB and UDIN can be left out; the
                    /// other six properties are written even when null.
                    /// </summary>
                    public class AuditInfoJson
                    {
                        public string AuditReportFurnishDate { get; set; }
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if (string.IsNullOrEmpty(AudFrmRegNo))
                                return false;
                            return true;
                        }
                        public string AudFrmPAN { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, independently of AudFrmPAN, which is always
                        /// written.
                        /// </summary>
                        public string AudFrmAadhaar { get; set; }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (string.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            return true;
                        }
                        public string AuditDate { get; set; }
                        /// <summary>
                        /// A long, so leading zeros are not kept; 0 is treated as unset and omitted
                        /// by the method below.
                        /// </summary>
                        public long AckNum44AB { get; set; }
                        public bool ShouldSerializeAckNum44AB()
                        {
                            if (AckNum44AB == 0)
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Omitted when null or empty, like the other guarded strings in this
                        /// class.
                        /// </summary>
                        public string UDIN { get; set; }
                        public bool ShouldSerializeUDIN()
                        {
                            if (string.IsNullOrEmpty(UDIN))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// No member here is optional: AckNumOth is written as 0 when unset, and the
                    /// three strings are written as null.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public string AuditedSection { get; set; }
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                        public long AckNumOth { get; set; }
                    }
                    /// <summary>
                    /// AuditReportSection and AuditReportDate are always written; the other two
                    /// strings and OtherITActFlag are dropped when null or empty.
                    /// </summary>
                    public class AuditReportDetailsJson
                    {
                        public string AuditReportAct { get; set; }
                        public bool ShouldSerializeAuditReportAct()
                        {
                            if (string.IsNullOrEmpty(AuditReportAct))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Guarded by its own method, with no link to AuditReportAct; both, either
                        /// or neither may be present.
                        /// </summary>
                        public string AuditReportActOthers { get; set; }
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(AuditReportActOthers))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// No paired method, so a null value is written as null.
                        /// </summary>
                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public bool ShouldSerializeOtherITActFlag()
                        {
                            if (string.IsNullOrEmpty(OtherITActFlag))
                                return false;
                            return true;
                        }
                        public string AuditReportDate { get; set; }
                    }
                    /// <summary>
                    /// Exists only to wrap the list under its own key. The list has no attribute,
                    /// so a null list is written as null, not omitted.
                    /// </summary>
                    public class PrevYrMemPartTypeJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// PartnerName, AdmRet and PAN are optional. AdmRetDate, SharePercentage and
                    /// RemunerationpaidAmt are always written, so an unset share appears as 0.0 and
                    /// an unset amount as 0.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }
                        public bool ShouldSerializePartnerName()
                        {
                            if (string.IsNullOrEmpty(PartnerName))
                                return false;
                            return true;
                        }
                        public string AdmRet { get; set; }
                        public bool ShouldSerializeAdmRet()
                        {
                            if (string.IsNullOrEmpty(AdmRet))
                                return false;
                            return true;
                        }
                        public string AdmRetDate { get; set; }
                        /// <summary>
                        /// A double with no zero test, so 0 is written; a share such as 33.33 is
                        /// written as that double, with no rounding or range check here.
                        /// </summary>
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// A long, so a fractional amount cannot be held; 0 is written rather than
                        /// omitted.
                        /// </summary>
                        public long RemunerationpaidAmt { get; set; }
                    }
                    /// <summary>
                    /// Identity keys (PAN, AadhaarCardNo, AadhaarEnrolmentId, LLPIdentificationNo)
                    /// are each dropped when null or empty and checked on their own; nothing here
                    /// requires any one of them to be set.
                    /// </summary>
                    public class PartnerOrMemberInfoJson
                    {
                        public string PartnerForeignCompFlg { get; set; }
                        public bool ShouldSerializePartnerForeignCompFlg()
                        {
                            if (string.IsNullOrEmpty(PartnerForeignCompFlg))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Always written, even when PartnerForeignCompFlg is omitted; an unset
                        /// value appears as 0.0.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }
                        /// <summary>
                        /// A string, so it is written as given, including null when unset.
                        /// </summary>
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// No attribute or method, so a null address is written as null; a non-null
                        /// one follows the rules of AddressDetailWithZipCodeJson.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        /// <summary>
                        /// Always written; 0.0 when unset.
                        /// </summary>
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            return true;
                        }
                        public string AadhaarCardNo { get; set; }
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (string.IsNullOrEmpty(AadhaarCardNo))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Independent of AadhaarCardNo: both, either or neither may appear in the
                        /// output.
                        /// </summary>
                        public string AadhaarEnrolmentId { get; set; }
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                                return false;
                            return true;
                        }
                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (string.IsNullOrEmpty(LLPIdentificationNo))
                                return false;
                            return true;
                        }
                        public string Status { get; set; }
                        public bool ShouldSerializeStatus()
                        {
                            if (string.IsNullOrEmpty(Status))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// RemunerationPaid and RateOfInterest have no guards, so both are written
                        /// as 0 when unset.
                        /// </summary>
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }

                        /// <summary>
                        /// Nested in PartnerOrMemberInfoJson, so it is named with that outer class.
                        /// AddrDetail, CityOrTownOrDistrict, StateCode and CountryCode are always
                        /// written; PinCode and ZipCode are each optional, so an address can carry
                        /// both, one or neither.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// A long, so any leading zero in a pin is lost; 0 means unset and is
                            /// omitted.
                            /// </summary>
                            public long PinCode { get; set; }
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode == 0)
                                    return false;
                                return true;
                            }
                            /// <summary>
                            /// A string, so leading zeros and letters survive; omitted when null or
                            /// empty.
                            /// </summary>
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                return true;
                            }
                        }
                    }
                    /// <summary>
                    /// PvtDiscTrustShareFlg and PvtDiscTrustBusIncFlg are always written, as null
                    /// when unset; the other five flags are dropped when null or empty.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustWillFlg))
                                return false;
                            return true;
                        }
                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBasicFlg))
                                return false;
                            return true;
                        }
                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustReceivableFlg))
                                return false;
                            return true;
                        }
                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustRelativesFlg))
                                return false;
                            return true;
                        }
                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBusProfFlg))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// Wraps the list under its own key; the list has no attribute, so a null list
                    /// is written as null.
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                        /// <summary>
                        /// Code is always written; TradeName1 and Description are each dropped when
                        /// null or empty.
                        /// </summary>
                        public class NatureOfBusinessJson
                        {
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            public bool ShouldSerializeTradeName1()
                            {
                                if (string.IsNullOrEmpty(TradeName1))
                                    return false;
                                return true;
                            }
                            public string Description { get; set; }
                            public bool ShouldSerializeDescription()
                            {
                                if (string.IsNullOrEmpty(Description))
                                    return false;
                                return true;
                            }
                        }
                    }
                    /// <summary>
                    /// Nothing here is optional: all five members are written, with DateDep as a
                    /// plain string and SrlNoOfChaln and Amount as 0 when unset.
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
                    /// None of the three sub-objects has an attribute or method, so any that is
                    /// null is written as null rather than left out.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }

                    /// <summary>
                    /// Every field in this tree, totals included, is a plain stored value with no
                    /// omission rule. TotFundSrc is not derived from its parts here, so setting a
                    /// part without its total writes both exactly as given; for example
                    /// PartnerOrMemberCap 500000 with TotPartnerOrMemberFund left at 0 is written
                    /// as 500000 and 0.
                    /// </summary>
                    public class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public LoanFundsJson LoanFunds { get; set; }
                        /// <summary>
                        /// A long with no guard; written as 0 when unset.
                        /// </summary>
                        public long DeferredTax { get; set; }
                        public AdvancesJson Advances { get; set; }
                        /// <summary>
                        /// Stored, not summed; the caller keeps it consistent with the parts above.
                        /// </summary>
                        public long TotFundSrc { get; set; }
                        public class PartnerOrMemberFundJson
                        {
                            public long PartnerOrMemberCap { get; set; }
                            public ResrNSurpJson ResrNSurp { get; set; }
                            public long TotPartnerOrMemberFund { get; set; }
                            /// <summary>
                            /// TotResrNSurp is stored alongside the five parts and is not computed
                            /// from them here.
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
                        /// <summary>
                        /// TotLoanFund is a stored value; nothing here adds SecrLoan and UnsecrLoan
                        /// into it.
                        /// </summary>
                        public class LoanFundsJson
                        {
                            public SecrLoanJson SecrLoan { get; set; }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            public long TotLoanFund { get; set; }
                            public class SecrLoanJson
                            {
                                public long ForeignCurrLoan { get; set; }
                                /// <summary>
                                /// Of type SecrLoanJson.RupeeLoanJson, which is a separate type
                                /// from the one in UnsecrLoanJson and has three members, not four.
                                /// </summary>
                                public RupeeLoanJson RupeeLoan { get; set; }

                                public long TotSecrLoan { get; set; }
                                /// <summary>
                                /// Nested in SecrLoanJson, so this name does not clash with the
                                /// RupeeLoanJson in UnsecrLoanJson; the JSON shapes of the two
                                /// differ.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }
                            public class UnsecrLoanJson
                            {
                                /// <summary>
                                /// Named ForeignCurrencyLoans here while SecrLoanJson uses
                                /// ForeignCurrLoan, so the two write different JSON keys for their
                                /// matching fields.
                                /// </summary>
                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotUnSecrLoan { get; set; }
                                /// <summary>
                                /// This RupeeLoanJson adds FrmPersonSpcfdUs40A2b, so its JSON
                                /// object has four keys where the secured one has three.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// TotalAdvances is stored, not summed from the two parts.
                        /// </summary>
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                    }
                    /// <summary>
                    /// Four unguarded amounts, each written as 0 when unset.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }
                    public partial class FundApplyJson
                    {
                        /// <summary>
                        /// As with FundSrc, none of these sub-objects has a null rule, so a null
                        /// one is written as null.
                        /// </summary>
                        public FixedAssetJson FixedAsset { get; set; }
                        public InvestmentsJson Investments { get; set; }
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        /// <summary>
                        /// Stored alongside its parts; not computed here.
                        /// </summary>
                        public long TotFundApply { get; set; }
                        public class MiscAdjustJson
                        {
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            /// <summary>
                            /// Stored, not derived from the three amounts above it.
                            /// </summary>
                            public long TotMiscAdjust { get; set; }
                        }
                        public partial class CurrAssetLoanAdvJson
                        {
                            public CurrAssetJson CurrAsset { get; set; }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            /// <summary>
                            /// Held as a separate stored value; no subtraction of
                            /// CurrLiabilitiesProv from the current assets takes place here, so it
                            /// is written as set.
                            /// </summary>
                            public long NetCurrAsset { get; set; }
                            public class CurrLiabilitiesProvJson
                            {
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public ProvisionsJson Provisions { get; set; }
                                /// <summary>
                                /// Stored; not summed from CurrLiabilities and Provisions.
                                /// </summary>
                                public long TotCurrLiabilitiesProvision { get; set; }
                                public class ProvisionsJson
                                {
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    /// <summary>
                                    /// Stored alongside the three provision amounts and not
                                    /// computed from them.
                                    /// </summary>
                                    public long TotProvisions { get; set; }
                                }
                                public class CurrLiabilitiesJson
                                {
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    /// <summary>
                                    /// Stored; nothing adds the five amounts or the creditor total
                                    /// into it.
                                    /// </summary>
                                    public long TotCurrLiabilities { get; set; }

                                    /// <summary>
                                    /// Same three members as SundryDebtorDtlsJson below, but a
                                    /// distinct type, so the two cannot be assigned to each other.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                }
                            }
                            public class LoanAdvJson
                            {
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                /// <summary>
                                /// Stored; nothing here sums the three amounts into it.
                                /// </summary>
                                public long TotLoanAdv { get; set; }
                                /// <summary>
                                /// A second breakdown of loans and advances; neither of its amounts
                                /// is added into TotLoanAdv here.
                                /// </summary>
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }

                                }
                            }
                            public partial class CurrAssetJson
                            {
                                public InventoriesJson Inventories { get; set; }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                /// <summary>
                                /// A single amount with no sub-object, unlike its siblings.
                                /// </summary>
                                public long OthCurrAsset { get; set; }
                                /// <summary>
                                /// Stored; not computed from Inventories, SundryDebtorDtls,
                                /// CashOrBankBal or OthCurrAsset.
                                /// </summary>
                                public long TotCurrAsset { get; set; }
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    /// <summary>
                                    /// Stored alongside the three balances and not derived from
                                    /// them.
                                    /// </summary>
                                    public long TotCashOrBankBal { get; set; }
                                }
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    /// <summary>
                                    /// Stored; not computed from the two amounts above it.
                                    /// </summary>
                                    public long TotalSundryDebtors { get; set; }
                                }
                                public partial class InventoriesJson
                                {
                                    /// <summary>
                                    /// Seven amounts, each written as 0 when unset; unlike its
                                    /// sibling classes, InventoriesJson has no total field.
                                    /// </summary>
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                }
                            }
                        }
                    }

                }
            }
        }
    }
}
