/*
 * Nested data classes that Newtonsoft.Json turns into, and reads back from, the JSON objects of an
 * ITR-5 return. Each nested class becomes a nested JSON object, and each List becomes a JSON
 * array. Whether a member is written depends on three things: Newtonsoft's
 * ShouldSerialize<Property> naming convention, which calls the matching bool method before writing
 * that property; per-property NullValueHandling.Ignore attributes, which drop null references;
 * and, for everything else, the serializer's own settings. No member checks, formats or computes
 * any value, so strings, dates, flags and totals are written exactly as callers set them.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using System.IO.Compression;
using Microsoft.CSharp;


namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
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
                                /// Share count held as a long. Newtonsoft finds the method below by
                                /// its name, ShouldSerialize plus the property name, and writes the
                                /// property only when that method returns true.
                                /// </summary>
                                public long ShrAcqDurYrNumberOfShares { get; set; }

                                /// <summary>
                                /// A count of 0 is left out of the JSON. Any other value is
                                /// written, including a negative one such as -5, because the test
                                /// is only "not equal to zero".
                                /// </summary>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (ShrAcqDurYrNumberOfShares != 0)
                                        return true;
                                    return false;
                                }

                                /// <summary>
                                /// The date is kept as plain text. Nothing here parses it or checks
                                /// its format, so whatever string the caller supplies is written
                                /// unchanged.
                                /// </summary>
                                public string DateOfSubscrPurchase { get; set; }

                                /// <summary>
                                /// Both null and "" are treated as absent. A string of spaces such
                                /// as " " is not empty, so it would still be written.
                                /// </summary>
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    return true;
                                }

                                /// <summary>
                                /// The price is compared with default(double), which is 0.0. A
                                /// value of -0.0 compares equal to it and is omitted, while NaN
                                /// never equals 0.0 and so would be written.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }

                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (FaceValuePerShare != default(double))
                                        return true;
                                    return false;
                                }

                                /// <summary>
                                /// Uses the same zero-means-absent rule as FaceValuePerShare, so a
                                /// real issue price of exactly 0 cannot appear in the output.
                                /// </summary>
                                public double IssuePricePerShare { get; set; }

                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare != default(double))
                                        return true;
                                    return false;
                                }

                                /// <summary>
                                /// A purchase price of 0.0 is omitted in the same way as the face
                                /// value and issue price above.
                                /// </summary>
                                public double PurchasePricePerShare { get; set; }

                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare != default(double))
                                        return true;
                                    return false;
                                }

                                /// <summary>
                                /// Count of transferred shares. Like the acquired count, a value of
                                /// 0 drops the key entirely rather than writing 0.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }

                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares != 0)
                                        return true;
                                    return false;
                                }

                                /// <summary>
                                /// Sale consideration is a double and follows the same
                                /// default(double) omission rule as the prices above.
                                /// </summary>
                                public double ShrTrnfSaleConsideration { get; set; }

                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration != default(double))
                                        return true;
                                    return false;
                                }
                                /// <summary>
                                /// Neither closing-balance member has a ShouldSerialize method, so
                                /// a zero balance is written as 0 unless the serializer's settings
                                /// drop default values. Nothing here derives these balances from
                                /// the acquired and transferred figures above.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }

                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }

                        /// <summary>
                        /// Holds LEI details as a class nested inside FilingStatusJson. Both
                        /// strings are optional, so an instance whose two strings are empty
                        /// serializes as {}.
                        /// </summary>
                        public class LEIDtlsJSon
                        {

                            public string LEINumber { get; set; }

                            public bool ShouldSerializeLEINumber()
                            {
                                if (string.IsNullOrEmpty(LEINumber))
                                    return false;
                                return true;
                            }

                            /// <summary>
                            /// The validity date is stored as text and is omitted when it is null
                            /// or empty, with no date check.
                            /// </summary>
                            public string ValidUptoDate { get; set; }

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
                /// Flags and sub-objects of the general section. Members are dropped in three ways:
                /// ShouldSerialize methods skip empty strings or zero numbers,
                /// NullValueHandling.Ignore skips null objects and lists, and members with neither
                /// are written as they stand.
                /// </summary>
                public class PartA_GEN2Json
                {
                    /// <summary>
                    /// Yes/no-style flags are plain strings here. No set of allowed values is
                    /// enforced, and an empty string suppresses the key.
                    /// </summary>
                    public string LiableSec44AAflg { get; set; }

                    public bool ShouldSerializeLiableSec44AAflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec44AAflg))
                            return false;
                        return true;
                    }

                    public string IncDclrdUs { get; set; }

                    public bool ShouldSerializeIncDclrdUs()
                    {
                        if (string.IsNullOrEmpty(IncDclrdUs))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// Despite its name this is a string, not a number, so it goes through the
                    /// empty-string check rather than a zero check.
                    /// </summary>
                    public string TotalSalesExcOneCr { get; set; }

                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        return true;
                    }

                    public string AgrOFAllAmtsRcvd { get; set; }

                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        return true;
                    }

                    public string AgrOFAllPayMade { get; set; }

                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (string.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// There is no ShouldSerializeLiableSec44ABflg, so a null value is written as
                    /// JSON null unless the serializer settings ignore nulls. This differs from the
                    /// 44AA flag above.
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }

                    /// <summary>
                    /// Condition text for 44AB is omitted when null or empty through the method
                    /// below. It does not depend on the value of LiableSec44ABflg.
                    /// </summary>
                    public string Cndnfor44AB { get; set; }

                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (string.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// The attribute drops the key only when the reference is null. An instance
                    /// with every field null is still written, as an object of nulls.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BiiDetailsJSon BiiDetails { get; set; }
                    /// <summary>
                    /// JsonProperty supplies key names such as "44AD" that begin with a digit. C#
                    /// identifiers cannot start with one, so the properties carry a Us prefix that
                    /// never reaches the JSON.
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

                    /// <summary>
                    /// This flag has the attribute but no ShouldSerialize method, so null is
                    /// dropped but an empty string "" is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }
                    /// <summary>
                    /// The audit block is omitted as a whole only when it is null. Its inner fields
                    /// then follow their own rules below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    /// <summary>
                    /// Audit report details. The name, membership number, firm name, firm PAN and
                    /// dates have no condition, so they are written even when null. The
                    /// registration number, Aadhaar, acknowledgement number and UDIN are dropped
                    /// when empty or zero.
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

                        public string AudFrmAadhaar { get; set; }

                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (string.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            return true;
                        }

                        public string AuditDate { get; set; }

                        /// <summary>
                        /// The acknowledgement number is a long. Its default of 0 means "not set",
                        /// so the key is omitted for 0.
                        /// </summary>
                        public long AckNum44AB { get; set; }

                        public bool ShouldSerializeAckNum44AB()
                        {
                            if (AckNum44AB != default(long))
                                return true;
                            return false;
                        }

                        public string UDIN { get; set; }

                        public bool ShouldSerializeUDIN()
                        {
                            if (string.IsNullOrEmpty(UDIN))
                                return false;
                            return true;
                        }

                    }

                    /// <summary>
                    /// The 92E flag is dropped when empty. The AuditDetails92E object below is
                    /// controlled separately and can appear even when this flag is absent.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }

                    public bool ShouldSerializeLiableSec92Eflg()
                    {
                        if (string.IsNullOrEmpty(LiableSec92Eflg))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// Null skips the 92E block. A block that is present with an empty date and 0
                    /// acknowledgement serializes as {} because of the two inner methods.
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
                        /// Zero is treated as no acknowledgement number and the key is left out.
                        /// </summary>
                        public long AckNum92E { get; set; }

                        public bool ShouldSerializeAckNum92E()
                        {
                            if (AckNum92E != default(long))
                                return true;
                            return false;
                        }
                    }

                    /// <summary>
                    /// Here the attribute and the method overlap. The attribute already removes
                    /// null, and the method also removes "", so only a non-empty string is ever
                    /// written.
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
                    /// A null list is omitted, but an empty list is still written as []. The
                    /// elements are AuditDetailsJson objects with no conditional members.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    /// <summary>
                    /// Every field here is unconditional, so a null string becomes JSON null and
                    /// AckNumOth is written even when 0, under default settings.
                    /// </summary>
                    public class AuditDetailsJson
                    {

                        public string AuditedSection { get; set; }

                        public string AuditFlag { get; set; }

                        public string DateOfAudit { get; set; }

                        public long AckNumOth { get; set; }

                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails { get; set; }
                    /// <summary>
                    /// The act name and the "others" text are each dropped when empty. The section
                    /// and report date have no method and are always included unless the settings
                    /// say otherwise.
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

                        public string AuditReportActOthers { get; set; }

                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(AuditReportActOthers))
                                return false;
                            return true;
                        }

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
                    /// A change flag for members or partners. When null or empty it is omitted,
                    /// independently of whether PrevYrMemPart below is set.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }

                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (string.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        return true;
                    }

                    /// <summary>
                    /// Produces a wrapper object of the form {"PrevYrMemPartDtls":[...]} rather
                    /// than a bare array. When PrevYrMemPart is null the whole key is skipped.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartTypeJson PrevYrMemPart { get; set; }
                    public class PrevYrMemPartTypeJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }

                    /// <summary>
                    /// This row class is declared beside its wrapper rather than inside it. The
                    /// wrapper's list refers to it by its short name, which resolves within
                    /// PartA_GEN2Json.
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

                        /// <summary>
                        /// The admission or retirement date has no ShouldSerialize method, so it is
                        /// written even when AdmRet is omitted.
                        /// </summary>
                        public string AdmRetDate { get; set; }


                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }

                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// The remuneration amount is a long with no zero check, so 0 is written as
                        /// 0.
                        /// </summary>
                        public long RemunerationpaidAmt { get; set; }
                    }
                    /// <summary>
                    /// Null omits the list. Each element carries optional identity numbers, so
                    /// different partners can serialize with different sets of keys.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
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
                        /// The percentage is an unconditional double, so it is written as 0 even
                        /// when the foreign-company flag is absent.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }

                        public string TotIncFrmMemberOfAop { get; set; }

                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// There is no NullValueHandling attribute here, so a null address is
                        /// written as "AddressDetailWithZipCode": null under default settings.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public class AddressDetailWithZipCodeJson
                        {

                            public string AddrDetail { get; set; }

                            public string CityOrTownOrDistrict { get; set; }


                            public string StateCode { get; set; }


                            public string CountryCode { get; set; }

                            /// <summary>
                            /// The PIN code and zip code are handled independently. For example,
                            /// PinCode 0 and ZipCode "12345" write only ZipCode, while a nonzero
                            /// PIN with an empty zip writes only PinCode.
                            /// </summary>
                            public long PinCode { get; set; }

                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode != 0L)
                                    return true;
                                return false;
                            }

                            public string ZipCode { get; set; }

                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                return true;
                            }
                        }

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
                        /// Remuneration is a long and the interest rate is a double. Neither has a
                        /// ShouldSerialize method, so zeros are emitted.
                        /// </summary>
                        public long RemunerationPaid { get; set; }

                        public double RateOfInterest { get; set; }

                    }

                    /// <summary>
                    /// The trust block is omitted only when null. Inside it, the share and
                    /// business-income flags are unconditional and the rest are dropped when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    public class PvtDiscretioneryTrustJson
                    {

                        /// <summary>
                        /// This flag and the next have no ShouldSerialize method, so a null value
                        /// serializes as JSON null, unlike the four flags that follow.
                        /// </summary>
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
                    /// Null drops the nature-of-business object. If it is present with a null
                    /// NatureOfBusiness list, that list is written as null because it has no
                    /// attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        public class NatureOfBusinessJson
                        {

                            /// <summary>
                            /// The code is always written. Only the trade name and description are
                            /// optional.
                            /// </summary>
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
                    /// The tax deposit block is omitted when null. When present, all five fields
                    /// are written, including zero amounts and null strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls { get; set; }
                    public class DepositofTaxAccIncDtlsJson
                    {

                        public string DateDep { get; set; }


                        public string NameBankBranch { get; set; }


                        public string BSRCode { get; set; }


                        /// <summary>
                        /// The challan serial number is a long with no zero check.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }


                        public long Amount { get; set; }

                    }
                }

                /// <summary>
                /// Identifies the return and any update to it. Sub-objects use
                /// NullValueHandling.Ignore so they vanish when unset, while most string members
                /// are written even when null.
                /// </summary>
                public class PartA_139_8AJson
                {
                    /// <summary>
                    /// The initializer gives each new instance "2021". Deserializing JSON that
                    /// lacks this key keeps that value, while JSON that carries the key overwrites
                    /// it, and an explicit null replaces it.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";

                    public string PAN { get; set; }

                    public string Name { get; set; }

                    /// <summary>
                    /// PreviouslyFiledForThisAY has no ShouldSerialize method of its own, so it is
                    /// written even when null or empty.
                    /// </summary>
                    public string PreviouslyFiledForThisAY { get; set; }

                    /// <summary>
                    /// Newtonsoft pairs this method with a property by name. It therefore governs
                    /// PreviouslyFiledForThisAY_139_8A declared just below, and not
                    /// PreviouslyFiledForThisAY above.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        return true;
                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }

                    /// <summary>
                    /// Applicable_139_8AJson is declared as a sibling class inside ITR5Json. A null
                    /// reference here removes the whole key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }
                    /// <summary>
                    /// The LaidOutIn and ITRFormUpdatingInc strings have no conditions, so they are
                    /// written as given, null included.
                    /// </summary>
                    public string LaidOutIn_139_8A { get; set; }

                    public string ITRFormUpdatingInc { get; set; }

                    /// <summary>
                    /// Holds the reasons list plus notice details. It is omitted only when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    public class UpdatingIncJson
                    {
                        /// <summary>
                        /// No attribute is present, so a null list becomes JSON null inside
                        /// UpdatingInc. Each entry is an object wrapping one reason string, not a
                        /// bare string.
                        /// </summary>
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }

                        /// <summary>
                        /// The notice date and DIN are each dropped when null or empty, so an
                        /// update without a notice writes only the reasons list.
                        /// </summary>
                        public string DateofNotice { get; set; }

                        public bool ShouldSerializeDateofNotice()
                        {
                            if (string.IsNullOrEmpty(DateofNotice))
                                return false;
                            return true;
                        }

                        public string DIN { get; set; }

                        public bool ShouldSerializeDIN()
                        {
                            if (string.IsNullOrEmpty(DIN))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// An unconditional string, written even when null under default settings.
                    /// </summary>
                    public string UpdatedReturnDuringPeriod { get; set; }

                    /// <summary>
                    /// The carried-forward block is skipped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                    public class RetrntoRedCarriedFLJson
                    {
                        /// <summary>
                        /// The flag string is always written. The per-year detail sits in UDYear
                        /// below, which is skipped when null.
                        /// </summary>
                        public string UnabsorbedDepreciation { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UDYearJson UDYear { get; set; }
                        public class UDYearJson
                        {
                            /// <summary>
                            /// Two levels of NullValueHandling.Ignore apply: a null UDYear drops
                            /// that whole object, and a null list inside a present UDYear drops
                            /// just this key.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public string UnabsorbedDepreciationYear { get; set; }

                                public string ReturnFiledEffectFlg { get; set; }

                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                        return false;
                                    return true;
                                }
                                /// <summary>
                                /// ReturnType has no method. Only ReturnFiledEffectFlg above is
                                /// suppressed when empty.
                                /// </summary>
                                public string ReturnType { get; set; }
                            }

                        }
                    }
                }

                /// <summary>
                /// Details of the return referred to by PartA_139_8AJson.Applicable_139_8A. The
                /// form name is optional, while the acknowledgement number and filing date are
                /// always written.
                /// </summary>
                public class Applicable_139_8AJson
                {

                    public string ITRForm { get; set; }

                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        return true;
                    }

                    public string AcknowledgementNo { get; set; }

                    public string OrigRetFiledDate { get; set; }
                }

                public partial class PARTA_BSJson
                {
                    /// <summary>
                    /// Balance-sheet members throughout this class are longs with no
                    /// ShouldSerialize methods or attributes. Zeros are written as 0 and null
                    /// sub-objects as null, unless the serializer settings change that.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public class PartnerOrMemberFundJson
                        {
                            /// <summary>
                            /// The capital amount sits beside the reserves breakdown, and both add
                            /// into TotPartnerOrMemberFund only if the caller sets it so.
                            /// </summary>
                            public long PartnerOrMemberCap { get; set; }
                            public ResrNSurpJson ResrNSurp { get; set; }
                            public class ResrNSurpJson
                            {
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                /// <summary>
                                /// The total is an ordinary settable field. Nothing sums RevResr
                                /// through CreditBalOfPLAccount into it, so a caller-supplied value
                                /// is written unchecked.
                                /// </summary>
                                public long TotResrNSurp { get; set; }
                            }

                            public long TotPartnerOrMemberFund { get; set; }
                        }

                        public LoanFundsJson LoanFunds { get; set; }
                        public class LoanFundsJson
                        {
                            public SecrLoanJson SecrLoan { get; set; }
                            /// <summary>
                            /// The secured loans block splits into a foreign-currency amount and a
                            /// rupee sub-object, with TotSecrLoan set independently.
                            /// </summary>
                            public class SecrLoanJson
                            {
                                public long ForeignCurrLoan { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                /// <summary>
                                /// This RupeeLoanJson is nested in SecrLoanJson and is a separate
                                /// type from the one in UnsecrLoanJson. The two cannot be assigned
                                /// to each other even though they share a short name.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }

                                    public long TotRupeeLoan { get; set; }
                                }

                                public long TotSecrLoan { get; set; }
                            }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            public class UnsecrLoanJson
                            {
                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                /// <summary>
                                /// The unsecured variant adds FrmPersonSpcfdUs40A2b between the
                                /// bank and other amounts. That field has no counterpart in the
                                /// secured rupee loan.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }

                                    public long TotRupeeLoan { get; set; }
                                }

                                public long TotUnSecrLoan { get; set; }
                            }
                            /// <summary>
                            /// Like the other totals, TotLoanFund is not derived from the secured
                            /// and unsecured totals here.
                            /// </summary>
                            public long TotLoanFund { get; set; }
                        }

                        /// <summary>
                        /// Deferred tax is a single long set directly on the fund-source object,
                        /// beside the loan funds and advances.
                        /// </summary>
                        public long DeferredTax { get; set; }
                        public AdvancesJson Advances { get; set; }
                        public class AdvancesJson
                        {
                            /// <summary>
                            /// The advances split uses the same 40A2b person label as the unsecured
                            /// rupee loan, with its own TotalAdvances field.
                            /// </summary>
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }

                            public long TotalAdvances { get; set; }
                        }
                        public long TotFundSrc { get; set; }
                    }
                    /// <summary>
                    /// The application-of-funds side mirrors FundSrc. Its sections are sub-objects,
                    /// and TotFundApply is again a caller-set value.
                    /// </summary>
                    public FundApplyJson FundApply { get; set; }
                    public partial class FundApplyJson
                    {
                        public FixedAssetJson FixedAsset { get; set; }
                        public InvestmentsJson Investments { get; set; }
                        /// <summary>
                        /// Current assets, loans and advances, and current liabilities are grouped
                        /// into one object. Its net and total figures are stored values, not
                        /// calculated ones.
                        /// </summary>
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public partial class CurrAssetLoanAdvJson
                        {
                            public CurrAssetJson CurrAsset { get; set; }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            /// <summary>
                            /// NetCurrAsset is a plain long. Nothing here subtracts
                            /// CurrLiabilitiesProv from TotCurrAssetLoanAdv.
                            /// </summary>
                            public long NetCurrAsset { get; set; }
                        }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        public class MiscAdjustJson
                        {
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            /// <summary>
                            /// TotMiscAdjust is written as set and is not summed from the three
                            /// adjustments above it.
                            /// </summary>
                            public long TotMiscAdjust { get; set; }
                        }
                        public long TotFundApply { get; set; }
                    }
                    /// <summary>
                    /// A summary of debtors, creditors, stock and cash given as four unconditional
                    /// longs, written as 0 when left unset.
                    /// </summary>
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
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
}
