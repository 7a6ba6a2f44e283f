/*
 * Defines the Json.NET object model for part of a return payload. Class nesting does not shape the
 * JSON; properties do, with each object property becoming a nested object and each list becoming
 * an array. Output follows Newtonsoft.Json conventions. For each property X that has a public bool
 * ShouldSerializeX() method, the serializer calls it and writes the key only on true, so null or
 * empty strings and zero numbers drop out. NullValueHandling.Ignore drops a property only when it
 * is null, and properties with neither rule are written even when empty or zero. These rules act
 * only on writing: reading fills every key present and leaves absent ones at their defaults.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema.Generation;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;
using System.Threading.Tasks;
using System.Dynamic;
using Newtonsoft.Json.Linq;
using JsonObject = System.Threading.Tasks.Task<object>;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartA_GEN1Json
                {
                    public partial class FilingStatusJson
                    {
                        public partial class ReturnFileSecJson
                        {
                            /// <summary>
                            /// Json.NET finds this method by its name and calls it before writing
                            /// No_OptOutNewTaxReg. Returning false leaves the key out entirely, so
                            /// both null and "" produce no key at all, rather than a JSON null or
                            /// an empty string.
                            /// </summary>
                            public bool ShouldSerializeNo_OptOutNewTaxReg()
                            {
                                if (String.IsNullOrEmpty(No_OptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Same rule as the flag above. A value is written only when it is a
                            /// non-empty string, and no content check is made, so " " counts as
                            /// non-empty and is written.
                            /// </summary>
                            public string NA_OptOutNewTaxReg { get; set; }

                            public bool ShouldSerializeNA_OptOutNewTaxReg()
                            {
                                if (String.IsNullOrEmpty(NA_OptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Dates are held as plain strings, so nothing here checks or converts
                            /// their format. Any non-empty text is written exactly as set.
                            /// </summary>
                            public string Form10IEADate { get; set; }

                            public bool ShouldSerializeForm10IEADate()
                            {
                                if (String.IsNullOrEmpty(Form10IEADate))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Zero is the default for long, so an acknowledgement number that was
                            /// never set stays 0 and the method below omits it. For example, 0
                            /// gives no key and 123456 gives "Form10IEAAckNo":123456. A negative
                            /// value is non-zero and would be written.
                            /// </summary>
                            public long Form10IEAAckNo { get; set; }

                            public bool ShouldSerializeForm10IEAAckNo()
                            {
                                if (Form10IEAAckNo != 0)
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// Omitted when null or empty, like the other opt-out strings. This
                            /// means a deserialized object with this key absent leaves it null.
                            /// </summary>
                            public string SetOptOutNewTaxReg { get; set; }

                            public bool ShouldSerializeSetOptOutNewTaxReg()
                            {
                                if (String.IsNullOrEmpty(SetOptOutNewTaxReg))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// Representative details. RepName, RepCapacity, RepAddress and RepPAN have
                        /// no ShouldSerialize method, so they follow the serializer's null
                        /// handling, which by default writes null. RepAadhaar is dropped whenever
                        /// it is null or empty.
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
                                if (String.IsNullOrEmpty(RepAadhaar))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// Wraps the list so the JSON holds an object with a PartnerInFirmDtls
                        /// array rather than a bare array. A null list follows the serializer's
                        /// null handling, and an empty list is written as [].
                        /// </summary>
                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            /// <summary>
                            /// Neither field has an emission rule, so every entry always carries
                            /// both a NameOfFirm key and a PAN key.
                            /// </summary>
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm { get; set; }

                                public string PAN { get; set; }
                            }
                        }
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            /// <summary>
                            /// One array entry per company. With no Ignore attribute on the list, a
                            /// null list is subject to the serializer's null handling instead of
                            /// being dropped.
                            /// </summary>
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                /// <summary>
                                /// Identifying strings for the company are each omitted
                                /// independently when null or empty. A row can therefore lack any
                                /// of NameOfCompany, CompanyType or PAN.
                                /// </summary>
                                public string NameOfCompany { get; set; }

                                public bool ShouldSerializeNameOfCompany()
                                {
                                    if (String.IsNullOrEmpty(NameOfCompany))
                                        return false;
                                    else
                                        return true;
                                }

                                public string CompanyType { get; set; }

                                public bool ShouldSerializeCompanyType()
                                {
                                    if (String.IsNullOrEmpty(CompanyType))
                                        return false;
                                    else
                                        return true;
                                }

                                public string PAN { get; set; }

                                public bool ShouldSerializePAN()
                                {
                                    if (String.IsNullOrEmpty(PAN))
                                        return false;
                                    else
                                        return true;
                                }

                                /// <summary>
                                /// The opening balance fields have no ShouldSerialize method, so
                                /// they are written even at 0. The acquisition and transfer figures
                                /// below behave differently and are omitted when zero.
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }

                                public long OpngBalCostOfAcquisition { get; set; }

                                /// <summary>
                                /// The share count acquired during the year is omitted at 0. A row
                                /// with no purchase then shows only its opening and closing
                                /// balances plus any transfer figures.
                                /// </summary>
                                public long ShrAcqDurYrNumberOfShares { get; set; }

                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    if (ShrAcqDurYrNumberOfShares != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                public string DateOfSubscrPurchase { get; set; }

                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    if (String.IsNullOrEmpty(DateOfSubscrPurchase))
                                        return false;
                                    else
                                        return true;
                                }

                                /// <summary>
                                /// The double checks compare exactly against zero. 0.0 and -0.0 are
                                /// omitted, while any other value, however small (for example
                                /// 0.0001), is written.
                                /// </summary>
                                public double FaceValuePerShare { get; set; }

                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    if (FaceValuePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                public double IssuePricePerShare { get; set; }

                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    if (IssuePricePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                public double PurchasePricePerShare { get; set; }

                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    if (PurchasePricePerShare != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                /// <summary>
                                /// The transfer count and the sale consideration are filtered
                                /// separately. A non-zero count with a zero consideration writes
                                /// ShrTrnfNumberOfShares but leaves out ShrTrnfSaleConsideration.
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }

                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    if (ShrTrnfNumberOfShares != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                public double ShrTrnfSaleConsideration { get; set; }

                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    if (ShrTrnfSaleConsideration != 0)
                                        return true;
                                    else
                                        return false;
                                }

                                /// <summary>
                                /// The closing balance is always written, like the opening one.
                                /// ClsngBalCostOfAcquisition is a double while
                                /// OpngBalCostOfAcquisition is a long, so only the closing cost can
                                /// carry a fraction.
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }

                                public double ClsngBalCostOfAcquisition { get; set; }
                            }
                        }
                        /// <summary>
                        /// Both members are dropped when null or empty. An instance with nothing
                        /// set therefore serializes to {}, not to an object with null keys.
                        /// </summary>
                        public class LEIDtlsJSon
                        {
                            public string LEINumber { get; set; }

                            public bool ShouldSerializeLEINumber()
                            {
                                if (String.IsNullOrEmpty(LEINumber))
                                    return false;
                                else
                                    return true;
                            }

                            public string ValidUptoDate { get; set; }

                            public bool ShouldSerializeValidUptoDate()
                            {
                                if (String.IsNullOrEmpty(ValidUptoDate))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Uses two ways of omitting values. ShouldSerialize methods drop null or empty
                /// strings and zero numbers, while [JsonProperty(NullValueHandling =
                /// NullValueHandling.Ignore)] drops nested objects, lists and some strings only
                /// when they are null. A nested object set to an empty instance is still written,
                /// either as {} or with whatever keys its own rules keep.
                /// </summary>
                public class PartA_GEN2Json
                {
                    public string LiableSec44AAflg { get; set; }

                    public bool ShouldSerializeLiableSec44AAflg()
                    {
                        if (String.IsNullOrEmpty(LiableSec44AAflg))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Declared-income and threshold answers are strings, not booleans. They are
                    /// written only when non-empty, so an unset answer leaves no key.
                    /// </summary>
                    public string IncDclrdUs { get; set; }

                    public bool ShouldSerializeIncDclrdUs()
                    {
                        if (String.IsNullOrEmpty(IncDclrdUs))
                            return false;
                        else
                            return true;
                    }

                    public string TotalSalesExcOneCr { get; set; }

                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        if (String.IsNullOrEmpty(TotalSalesExcOneCr))
                            return false;
                        else
                            return true;
                    }

                    public string AgrOFAllAmtsRcvd { get; set; }

                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Omitted on null or empty, matching AgrOFAllAmtsRcvd above. Either answer can
                    /// appear without the other.
                    /// </summary>
                    public string AgrOFAllPayMade { get; set; }

                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        if (String.IsNullOrEmpty(AgrOFAllPayMade))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// LiableSec44ABflg has neither a ShouldSerialize method nor an attribute.
                    /// Unlike the flags around it, its key follows the serializer's null handling,
                    /// and an empty string is written as "".
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }
                    public string Cndnfor44AB { get; set; }

                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (String.IsNullOrEmpty(Cndnfor44AB))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Ignore drops the whole BiiDetails key when the reference is null. When an
                    /// instance is set, all four of its members are written as they are.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BiiDetailsJSon BiiDetails { get; set; }
                    /// <summary>
                    /// The JSON keys start with digits, which C# identifiers cannot. Each property
                    /// is therefore renamed through JsonProperty, and both reading and writing use
                    /// the attribute name; for example, Us44AD maps to the key "44AD". None of the
                    /// four has an emission rule.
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
                    /// The attribute drops only a null value. With no ShouldSerialize method, an
                    /// empty string is still written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AuditedByAccountantFlg { get; set; }

                    /// <summary>
                    /// The whole audit block is left out when null. Once it is set, its members
                    /// apply their own rules individually.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo { get; set; }
                    /// <summary>
                    /// AuditReportFurnishDate, AuditorName, AuditorMemNo, AudFrmName, AudFrmPAN and
                    /// AuditDate have no emission rule and follow the serializer's null handling.
                    /// AudFrmRegNo, AudFrmAadhaar and UDIN are omitted when null or empty, and
                    /// AckNum44AB is omitted when 0.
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
                            if (String.IsNullOrEmpty(AudFrmRegNo))
                                return false;
                            else
                                return true;
                        }
                        public string AudFrmPAN { get; set; }


                        public string AudFrmAadhaar { get; set; }

                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (String.IsNullOrEmpty(AudFrmAadhaar))
                                return false;
                            else
                                return true;
                        }

                        public string AuditDate { get; set; }

                        /// <summary>
                        /// The acknowledgement number is a long, so an unset value reads as 0 and
                        /// the method below suppresses it. For example, AckNum44AB = 0 writes no
                        /// key at all.
                        /// </summary>
                        public long AckNum44AB { get; set; }

                        public bool ShouldSerializeAckNum44AB()
                        {
                            if (AckNum44AB != 0)
                                return true;
                            else
                                return false;
                        }

                        public string UDIN { get; set; }

                        public bool ShouldSerializeUDIN()
                        {
                            if (String.IsNullOrEmpty(UDIN))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// The 92E liability flag is omitted when null or empty. The AuditDetails92E
                    /// object below is controlled separately by its own null check.
                    /// </summary>
                    public string LiableSec92Eflg { get; set; }

                    public bool ShouldSerializeLiableSec92Eflg()
                    {
                        if (String.IsNullOrEmpty(LiableSec92Eflg))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Dropped only when null. An instance whose DateOfAudit is empty and whose
                    /// AckNum92E is 0 is written as {}, because both of its members filter
                    /// themselves out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E { get; set; }
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit { get; set; }

                        public bool ShouldSerializeDateOfAudit()
                        {
                            if (String.IsNullOrEmpty(DateOfAudit))
                                return false;
                            else
                                return true;
                        }
                        public long AckNum92E { get; set; }

                        public bool ShouldSerializeAckNum92E()
                        {
                            if (AckNum92E != 0)
                                return true;
                            else
                                return false;
                        }
                    }

                    /// <summary>
                    /// Two rules apply here: the attribute drops a null value, and
                    /// ShouldSerializeAccountAuditFlag drops "". As a result, the key appears only
                    /// when the value is a non-empty string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string AccountAuditFlag { get; set; }

                    public bool ShouldSerializeAccountAuditFlag()
                    {
                        if (String.IsNullOrEmpty(AccountAuditFlag))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Ignore removes only a null list. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }
                    /// <summary>
                    /// Entries carry no emission rules. Every key is written for each row,
                    /// including AckNumOth as 0 and null strings according to the serializer's null
                    /// handling.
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
                    /// AuditReportAct, AuditReportActOthers and OtherITActFlag are omitted when
                    /// null or empty. AuditReportSection and AuditReportDate are always written.
                    /// </summary>
                    public class AuditReportDetailsJson
                    {
                        public string AuditReportAct { get; set; }

                        public bool ShouldSerializeAuditReportAct()
                        {
                            if (String.IsNullOrEmpty(AuditReportAct))
                                return false;
                            else
                                return true;
                        }

                        public string AuditReportActOthers { get; set; }

                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (String.IsNullOrEmpty(AuditReportActOthers))
                                return false;
                            else
                                return true;
                        }
                        public string AuditReportSection { get; set; }

                        public string OtherITActFlag { get; set; }

                        public bool ShouldSerializeOtherITActFlag()
                        {
                            if (String.IsNullOrEmpty(OtherITActFlag))
                                return false;
                            else
                                return true;
                        }
                        public string AuditReportDate { get; set; }
                    }

                    /// <summary>
                    /// The change indicator is omitted when null or empty. Whether the
                    /// PrevYrMemPart object below is emitted depends only on that object's own null
                    /// check.
                    /// </summary>
                    public string PrevYrMemPartChange { get; set; }

                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        if (String.IsNullOrEmpty(PrevYrMemPartChange))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// The wrapper is dropped when null. If it is set, its PrevYrMemPartDtls list
                    /// has no Ignore attribute and is written even when null or empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartTypeJson PrevYrMemPart { get; set; }
                    public class PrevYrMemPartTypeJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// This class is declared beside its wrapper rather than inside it, so the
                    /// wrapper refers to it by its short name from the enclosing PartA_GEN2Json.
                    /// The JSON shape does not depend on where the class is declared.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }

                        public bool ShouldSerializePartnerName()
                        {
                            if (String.IsNullOrEmpty(PartnerName))
                                return false;
                            else
                                return true;
                        }
                        public string AdmRet { get; set; }

                        public bool ShouldSerializeAdmRet()
                        {
                            if (String.IsNullOrEmpty(AdmRet))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// AdmRetDate, SharePercentage and RemunerationpaidAmt have no rule. Every
                        /// row therefore carries SharePercentage and RemunerationpaidAmt keys, with
                        /// 0 when they are unset.
                        /// </summary>
                        public string AdmRetDate { get; set; }
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }

                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        public long RemunerationpaidAmt { get; set; }
                    }

                    /// <summary>
                    /// One entry per partner or member. Only a null list is dropped; an empty list
                    /// is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                    public class PartnerOrMemberInfoJson
                    {
                        /// <summary>
                        /// PinCode and ZipCode are filtered independently: PinCode is omitted at 0
                        /// and ZipCode when null or empty. An address may therefore carry either
                        /// one, both or neither. AddrDetail, CityOrTownOrDistrict, StateCode and
                        /// CountryCode are always written.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }

                            public long PinCode { get; set; }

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
                                if (String.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        /// <summary>
                        /// The foreign-company flag is dropped when empty.
                        /// PercentageOfShareForeignComp, just below, has no rule and is written
                        /// regardless, even when the flag is absent.
                        /// </summary>
                        public string PartnerForeignCompFlg { get; set; }

                        public bool ShouldSerializePartnerForeignCompFlg()
                        {
                            if (String.IsNullOrEmpty(PartnerForeignCompFlg))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// These doubles are written even at 0. Json.NET writes a whole-number
                        /// double with a trailing ".0", so an unset share percentage appears as
                        /// 0.0.
                        /// </summary>
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// The nested address has no Ignore attribute. A null address follows the
                        /// serializer's null handling instead of being dropped.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public double SharePercentage { get; set; }
                        public string PAN { get; set; }

                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AadhaarCardNo and AadhaarEnrolmentId are checked separately. Setting one
                        /// does not hide the other, and a row may carry both.
                        /// </summary>
                        public string AadhaarCardNo { get; set; }

                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (String.IsNullOrEmpty(AadhaarCardNo))
                                return false;
                            else
                                return true;
                        }

                        public string AadhaarEnrolmentId { get; set; }

                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (String.IsNullOrEmpty(AadhaarEnrolmentId))
                                return false;
                            else
                                return true;
                        }

                        public string LLPIdentificationNo { get; set; }

                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (String.IsNullOrEmpty(LLPIdentificationNo))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Status, LLPIdentificationNo and PAN are each omitted when null or empty.
                        /// RemunerationPaid and RateOfInterest, below them, are always written,
                        /// even at 0.
                        /// </summary>
                        public string Status { get; set; }

                        public bool ShouldSerializeStatus()
                        {
                            if (String.IsNullOrEmpty(Status))
                                return false;
                            else
                                return true;
                        }

                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }
                    }

                    /// <summary>
                    /// The trust block is dropped when null. Inside it, each flag applies its own
                    /// rule.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust { get; set; }
                    public class PvtDiscretioneryTrustJson
                    {
                        /// <summary>
                        /// PvtDiscTrustShareFlg and PvtDiscTrustBusIncFlg have no ShouldSerialize
                        /// method and follow the serializer's null handling. The five flags below
                        /// them are omitted when null or empty.
                        /// </summary>
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }

                        public string PvtDiscTrustWillFlg { get; set; }

                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustWillFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustBasicFlg { get; set; }

                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustBasicFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustReceivableFlg { get; set; }

                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustReceivableFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustRelativesFlg { get; set; }

                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustRelativesFlg))
                                return false;
                            else
                                return true;
                        }

                        public string PvtDiscTrustBusProfFlg { get; set; }

                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (String.IsNullOrEmpty(PvtDiscTrustBusProfFlg))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// The wrapper is dropped when null. Its NatureOfBusiness list has no
                    /// attribute, so a set wrapper with a null list follows the serializer's null
                    /// handling for that list.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus { get; set; }
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        /// <summary>
                        /// Code is always written. TradeName1 and Description are left out when
                        /// null or empty.
                        /// </summary>
                        public class NatureOfBusinessJson
                        {
                            public string Code { get; set; }

                            public string TradeName1 { get; set; }

                            public bool ShouldSerializeTradeName1()
                            {
                                if (String.IsNullOrEmpty(TradeName1))
                                    return false;
                                else
                                    return true;
                            }

                            public string Description { get; set; }

                            public bool ShouldSerializeDescription()
                            {
                                if (String.IsNullOrEmpty(Description))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }

                    /// <summary>
                    /// The deposit block is dropped when null. Once it is set, all five members are
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls { get; set; }
                    /// <summary>
                    /// No emission rules apply here. SrlNoOfChaln and Amount appear as 0 when
                    /// unset, and the strings follow the serializer's null handling.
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
                /// <summary>
                /// Section data for an updated return, combining plain strings with nested objects
                /// that are dropped when null.
                /// </summary>
                public class PartA_139_8AJson
                {
                    public string PAN { get; set; }
                    public string Name { get; set; }

                    /// <summary>
                    /// PreviouslyFiledForThisAY has no ShouldSerialize method of its own. The
                    /// method just below matches PreviouslyFiledForThisAY_139_8A by name, so
                    /// Json.NET applies it only to that property.
                    /// </summary>
                    public string PreviouslyFiledForThisAY { get; set; }

                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (String.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        else
                            return true;
                    }

                    public string PreviouslyFiledForThisAY_139_8A { get; set; }

                    /// <summary>
                    /// The type is named by its full path, which points to the sibling
                    /// Applicable_139_8AJson declared below inside ITR5Json. The key is dropped
                    /// when the value is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR5U_25MainJson.ITRJson.ITR5Json.Applicable_139_8AJson Applicable_139_8A { get; set; }

                    /// <summary>
                    /// LaidOutIn_139_8A and ITRFormUpdatingInc have no rule. They are always
                    /// written, according to the serializer's null handling.
                    /// </summary>
                    public string LaidOutIn_139_8A { get; set; }
                    public string ITRFormUpdatingInc { get; set; }

                    /// <summary>
                    /// The whole updating-income block is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    public class UpdatingIncJson
                    {
                        /// <summary>
                        /// Each reason is its own array entry wrapping a single string. The list
                        /// has no Ignore attribute, so a null list is not dropped.
                        /// </summary>
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                        /// <summary>
                        /// DateofNotice and DIN are each omitted when null or empty. A block can
                        /// therefore carry reasons without either of them.
                        /// </summary>
                        public string DateofNotice { get; set; }

                        public bool ShouldSerializeDateofNotice()
                        {
                            if (String.IsNullOrEmpty(DateofNotice))
                                return false;
                            else
                                return true;
                        }
                        public string DIN { get; set; }

                        public bool ShouldSerializeDIN()
                        {
                            if (String.IsNullOrEmpty(DIN))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// UpdatedReturnDuringPeriod is always written, since it has no ShouldSerialize
                    /// method or attribute.
                    /// </summary>
                    public string UpdatedReturnDuringPeriod { get; set; }

                    /// <summary>
                    /// Dropped when null. Inside the object, UnabsorbedDepreciation is always
                    /// written, while UDYear and its list are dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                    public class RetrntoRedCarriedFLJson
                    {
                        public string UnabsorbedDepreciation { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UDYearJson UDYear { get; set; }
                        public class UDYearJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                /// <summary>
                                /// UnabsorbedDepreciationYear and ReturnType are always written.
                                /// ReturnFiledEffectFlg is omitted when null or empty.
                                /// </summary>
                                public string UnabsorbedDepreciationYear { get; set; }

                                public string ReturnFiledEffectFlg { get; set; }

                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (String.IsNullOrEmpty(ReturnFiledEffectFlg))
                                        return false;
                                    else
                                        return true;
                                }
                                public string ReturnType { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// The property initializer runs on construction. A new instance, and one
                    /// deserialized from JSON that has no AssessmentYear key, both hold "2021"; a
                    /// key present in the JSON overwrites it. The property has no ShouldSerialize
                    /// method, so it is always written.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";
                }
                /// <summary>
                /// ITRForm is omitted when null or empty. AcknowledgementNo and OrigRetFiledDate
                /// are always written.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }

                    public bool ShouldSerializeITRForm()
                    {
                        if (String.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                public partial class PARTA_BSJson
                {
                    /// <summary>
                    /// None of these balance-sheet members has a ShouldSerialize method or an
                    /// Ignore attribute, so every long is written even at 0. Totals are plain
                    /// stored properties, not sums of their parts. For example, PartnerOrMemberCap
                    /// 100 with TotResrNSurp 50 leaves TotPartnerOrMemberFund at 0 until it is
                    /// assigned.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public partial class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public class PartnerOrMemberFundJson
                        {
                            public long PartnerOrMemberCap { get; set; }
                            /// <summary>
                            /// The reserves object has no Ignore attribute. A null value follows
                            /// the serializer's null handling instead of disappearing.
                            /// </summary>
                            public ResrNSurpJson ResrNSurp { get; set; }
                            public long TotPartnerOrMemberFund { get; set; }
                            public class ResrNSurpJson
                            {
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                /// <summary>
                                /// TotResrNSurp is stored as set and is not derived from RevResr,
                                /// CapResr, StatResr, OthResr or CreditBalOfPLAccount.
                                /// </summary>
                                public long TotResrNSurp { get; set; }
                            }
                        }
                        public LoanFundsJson LoanFunds { get; set; }
                        public partial class LoanFundsJson
                        {
                            public SecrLoanJson SecrLoan { get; set; }
                            public class SecrLoanJson
                            {
                                public long ForeignCurrLoan { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                /// <summary>
                                /// TotRupeeLoan is stored as set, so FrmBank 40 with FrmOthrs 10
                                /// writes TotRupeeLoan as 0 unless it is assigned 50.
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
                            public partial class UnsecrLoanJson
                            {
                                /// <summary>
                                /// Keys use the property names as written, so the unsecured block
                                /// emits ForeignCurrencyLoans while the secured block emits
                                /// ForeignCurrLoan.
                                /// </summary>
                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotUnSecrLoan { get; set; }
                            }
                            /// <summary>
                            /// TotLoanFund is another stored total. It is independent of
                            /// TotSecrLoan and TotUnSecrLoan unless assigned from them.
                            /// </summary>
                            public long TotLoanFund { get; set; }
                        }
                        /// <summary>
                        /// DeferredTax is written even at 0, like every other long in this section.
                        /// </summary>
                        public long DeferredTax { get; set; }

                        public AdvancesJson Advances { get; set; }

                        /// <summary>
                        /// TotFundSrc is stored as set. It is not computed from the partner funds,
                        /// loan funds, deferred tax or advances held alongside it.
                        /// </summary>
                        public long TotFundSrc { get; set; }
                    }
                    public FundApplyJson FundApply { get; set; }

                    /// <summary>
                    /// Neither FundApply nor NoBooksOfAccBS carries an Ignore attribute. A null
                    /// value for either follows the serializer's null handling.
                    /// </summary>
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                }
            }
        }
    }
}
