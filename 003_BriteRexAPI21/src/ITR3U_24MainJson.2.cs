/*
 * Declares the nested data classes whose public properties Json.NET writes out as sections of a
 * filing's JSON: representative details, company, partner and unlisted-share rows, audit and
 * business-nature information, the 139_8A section, the balance sheet, and the manufacturing and
 * trading accounts. Nothing here computes or checks a value; callers fill the properties and the
 * serializer walks the object tree from the outer classes down. Optional members are dropped in
 * two ways: ShouldSerialize methods, which Json.NET finds by name, and JsonProperty attributes
 * with NullValueHandling.Ignore. Members that have neither are not dropped by anything in these
 * classes, so an unset string or a zero total still appears in the output.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class AssesseeRepJSon
            {
                /// <summary>
                /// RepAddress has no ShouldSerialize companion, so nothing in this class drops it;
                /// an unset address is written as null under default serializer settings, unlike
                /// RepPAN and RepAadhaar below.
                /// </summary>
                public string RepAddress { get; set; }

                public string RepPAN { get; set; }
                /// <summary>
                /// Json.NET finds this method by its name, ShouldSerialize followed by the property
                /// name, and calls it before writing RepPAN. Returning false leaves the key out
                /// entirely, so null or "" produces no "RepPAN" entry at all rather than an empty
                /// one.
                /// </summary>
                public bool ShouldSerializeRepPAN()
                {
                    if (string.IsNullOrEmpty(RepPAN)) return false;
                    else return true;
                }

                public string RepAadhaar { get; set; }
                /// <summary>
                /// Same rule as for RepPAN. string.IsNullOrEmpty does not treat whitespace as
                /// empty, so a value of " " is still written.
                /// </summary>
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar)) return false;
                    else return true;
                }

            }
            /// <summary>
            /// Wrapper around the CompDirectorPrvYrDtls list. The attribute skips the key only when
            /// the list reference is null; an empty list is still written as [].
            /// </summary>
            public class CompDirectorPrvYrJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<CompDirectorPrvYrDtlsJSon> CompDirectorPrvYrDtls { get; set; }

            }
            /// <summary>
            /// One row of the CompDirectorPrvYrDtls list. NameOfCompany, CompanyType and
            /// SharesTypes have no guard and are written even when unset, while PAN and DIN
            /// disappear from the row when null or empty.
            /// </summary>
            public class CompDirectorPrvYrDtlsJSon
            {
                public string NameOfCompany { get; set; }

                public string CompanyType { get; set; }

                public string PAN { get; set; }
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN)) return false;
                    else return true;
                }

                public string SharesTypes { get; set; }

                public string DIN { get; set; }
                public bool ShouldSerializeDIN()
                {
                    if (string.IsNullOrEmpty(DIN)) return false;
                    else return true;
                }

            }
            /// <summary>
            /// Wrapper for PartnerInFirmDtls: a null list is skipped, and an empty list is written
            /// as [].
            /// </summary>
            public class PartnerinfirmJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
            }
            /// <summary>
            /// Neither property has a ShouldSerialize method or a null-handling attribute, so
            /// NameOfFirm and PAN are both written for every row, as null when unset under default
            /// serializer settings.
            /// </summary>
            public class PartnerinfirmdtlJSon
            {
                public string NameOfFirm { get; set; }

                public string PAN { get; set; }
            }
            /// <summary>
            /// Wrapper for HeldUnlistedEqShrPrYrDtls, with the same null-versus-empty behaviour as
            /// the other list wrappers in this file.
            /// </summary>
            public class HeldunlistedeqshrpryrJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
            }
            /// <summary>
            /// One shareholding row. The opening and closing balances carry no guard, so they are
            /// written even when they are 0. Most movement figures during the year drop out when
            /// they equal default(long), which is 0.
            /// </summary>
            public class HeldunlistedeqshrpryrdtlJSon
            {
                public string NameOfCompany { get; set; }

                public string CompanyType { get; set; }

                public string PAN { get; set; }
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN)) return false;
                    else return true;
                }

                public long OpngBalNumberOfShares { get; set; }

                public long OpngBalCostOfAcquisition { get; set; }

                public long ShrAcqDurYrNumberOfShares { get; set; }
                /// <summary>
                /// Compares against default, which is 0 for long. With 0 the key is omitted, and
                /// with 150 it is written as 150. A negative count is non-zero, so it is written
                /// too.
                /// </summary>
                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                {
                    if (ShrAcqDurYrNumberOfShares != default) return true;
                    else return false;
                }

                /// <summary>
                /// The date is held as plain text, so no date format is enforced here; any
                /// non-empty string is written exactly as set.
                /// </summary>
                public string DateOfSubscrPurchase { get; set; }
                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(DateOfSubscrPurchase)) return false;
                    else return true;
                }

                /// <summary>
                /// FaceValuePerShare, IssuePricePerShare and PurchasePricePerShare follow the same
                /// zero test, so a price of 0 and a price never set both produce the same output:
                /// no key.
                /// </summary>
                public long FaceValuePerShare { get; set; }
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (FaceValuePerShare != default) return true;
                    else return false;
                }

                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (IssuePricePerShare != default) return true;
                    else return false;
                }

                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (PurchasePricePerShare != default) return true;
                    else return false;
                }

                /// <summary>
                /// Transfer count and sale consideration are each guarded separately. Setting
                /// ShrTrnfNumberOfShares to 40 while leaving ShrTrnfSaleConsideration at 0 writes
                /// only the count.
                /// </summary>
                public long ShrTrnfNumberOfShares { get; set; }
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (ShrTrnfNumberOfShares != default) return true;
                    else return false;
                }

                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (ShrTrnfSaleConsideration != default) return true;
                    else return false;
                }

                /// <summary>
                /// Nothing here derives the closing balance from the opening balance plus
                /// acquisitions minus transfers. For example, 100 opening, 50 acquired and 30
                /// transferred leaves ClsngBalNumberOfShares at whatever was assigned, 120 only if
                /// a caller sets it.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }

                public long ClsngBalCostOfAcquisition { get; set; }

            }
            /// <summary>
            /// Groups AuditInfo and NatOfBus. Each is skipped when its reference is null, so an
            /// instance with neither set serializes to {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }

            }
            /// <summary>
            /// Audit block mixing guarded and unguarded members. LiableSec44AAflg, IncDclrdUs,
            /// LiableSec44ABflg and LiableSec92Eflg have no guard and are written even when null.
            /// Most other strings drop out when null or empty.
            /// </summary>
            public class AuditinfoJSon
            {
                public string LiableSec44AAflg { get; set; }

                public string IncDclrdUs { get; set; }

                /// <summary>
                /// TotalSalesExcOneCr is a string, so its content is not validated here; only
                /// emptiness decides whether it is written.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr)) return false;
                    else return true;
                }

                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd)) return false;
                    else return true;
                }

                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade)) return false;
                    else return true;
                }

                public string LiableSec44ABflg { get; set; }

                /// <summary>
                /// Cndnfor44AB uses the attribute instead of a ShouldSerialize method, so null is
                /// skipped but "" is still written as an empty string, unlike its guarded
                /// neighbours.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string Cndnfor44AB { get; set; }

                /// <summary>
                /// BiiDetails is written only when the object reference is set. Once present, all
                /// four of its keys appear.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BiiDetailsJSon BiiDetails { get; set; }

                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg)) return false;
                    else return true;
                }

                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false;
                    else return true;
                }
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName)) return false;
                    else return true;
                }

                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo)) return false;
                    else return true;
                }

                public string AudFrmName { get; set; }
                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(AudFrmName)) return false;
                    else return true;
                }

                public string AudFrmRegNo { get; set; }
                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(AudFrmRegNo)) return false;
                    else return true;
                }

                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN)) return false;
                    else return true;
                }

                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar)) return false;
                    else return true;
                }

                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate)) return false;
                    else return true;
                }
                /// <summary>
                /// AckNum44AB is numeric, so 0 stands for "not given" and removes the key; any
                /// other value, including a negative one, is written.
                /// </summary>
                public long AckNum44AB { get; set; }
                public bool ShouldSerializeAckNum44AB()
                {
                    if (AckNum44AB != default) return true;
                    else return false;
                }

                public string UDIN { get; set; }
                public bool ShouldSerializeUDIN()
                {
                    if (string.IsNullOrEmpty(UDIN)) return false;
                    else return true;
                }

                /// <summary>
                /// LiableSec92Eflg has no guard, so it is written even when AuditDetails92E below
                /// is null and skipped.
                /// </summary>
                public string LiableSec92Eflg { get; set; }

                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag)) return false;
                    else return true;
                }

                /// <summary>
                /// AuditDetails92E, AuditDetails and AuditReportDetails are each skipped only when
                /// null; an empty list still appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }

                /// <summary>
                /// The JsonProperty names map these C# names to keys that begin with digits, which
                /// are not valid C# identifiers; Us44AD, for example, is written as "44AD". None of
                /// the four has a guard, so each is written, null included, whenever BiiDetails
                /// itself is written. On reading, the same names map the keys back.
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
            }
            /// <summary>
            /// Both members are guarded: an empty DateOfAudit and an AckNum92E of 0 are left out. A
            /// fresh instance therefore serializes to {}.
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false;
                    else return true;
                }

                public long AckNum92E { get; set; }
                public bool ShouldSerializeAckNum92E()
                {
                    if (AckNum92E != default) return true;
                    else return false;
                }

            }
            /// <summary>
            /// Every property in this class has a ShouldSerialize method, so an entry with nothing
            /// set is written as {} inside the AuditReportDetails list rather than being removed
            /// from it.
            /// </summary>
            public class AuditReportDetailsJSon
            {
                public string AuditReportAct { get; set; }
                public bool ShouldSerializeAuditReportAct()
                {
                    if (string.IsNullOrEmpty(AuditReportAct)) return false;
                    else return true;
                }

                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(AuditReportActOthers)) return false;
                    else return true;
                }

                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection)) return false;
                    else return true;
                }

                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag)) return false;
                    else return true;
                }

                public string OthAuditDtlsOthThanITAct { get; set; }
                public bool ShouldSerializeOthAuditDtlsOthThanITAct()
                {
                    if (string.IsNullOrEmpty(OthAuditDtlsOthThanITAct)) return false;
                    else return true;
                }
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false;
                    else return true;
                }

            }
            /// <summary>
            /// Every member here is guarded as well, so an unfilled AuditdetailJSon becomes {} in
            /// the AuditDetails array. The array keeps its length either way.
            /// </summary>
            public class AuditdetailJSon
            {
                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection)) return false;
                    else return true;
                }

                public string AuditFlag { get; set; }
                public bool ShouldSerializeAuditFlag()
                {
                    if (string.IsNullOrEmpty(AuditFlag)) return false;
                    else return true;
                }

                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls)) return false;
                    else return true;
                }

                /// <summary>
                /// DateOfAudit has both the attribute and a ShouldSerialize method. Null is skipped
                /// by either of them, and "" is skipped only by the method, so the method alone
                /// decides whenever the value is empty.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false;
                    else return true;
                }

                /// <summary>
                /// AckNumOth follows the zero rule: 0 drops the key and any other number is
                /// written.
                /// </summary>
                public long AckNumOth { get; set; }
                public bool ShouldSerializeAckNumOth()
                {
                    if (AckNumOth != default) return true;
                    else return false;
                }

            }
            /// <summary>
            /// Wrapper for the NatureOfBusiness list, skipped only when the list is null.
            /// </summary>
            public class NatofbusJSon
            {
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }
            /// <summary>
            /// Code has no guard and is written for every row, even when null. TradeName1 and
            /// Description are written only when non-empty.
            /// </summary>
            public class NatureofbusinessJSon
            {
                public string Code { get; set; }

                public string TradeName1 { get; set; }
                public bool ShouldSerializeTradeName1()
                {
                    if (string.IsNullOrEmpty(TradeName1)) return false;
                    else return true;
                }

                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) return false;
                    else return true;
                }

            }
            /// <summary>
            /// PAN and Name have no guard and are written even when unset. AadhaarCardNo and
            /// AadhaarEnrolmentId each drop out independently when empty, so either, both or
            /// neither may appear.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }

                public string Name { get; set; }

                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false;
                    else return true;
                }

                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false;
                    else return true;
                }

                public string PreviouslyFiledForThisAY { get; set; }
                /// <summary>
                /// Json.NET pairs this method with a property by name, so it governs
                /// PreviouslyFiledForThisAY_139_8A. PreviouslyFiledForThisAY has no method of its
                /// own and is written even when empty.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false;
                    else return true;
                }

                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                /// <summary>
                /// Applicable_139_8A is skipped when null. On deserialization the attribute also
                /// leaves the property untouched when the JSON holds null.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                /// <summary>
                /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod have no guard
                /// and are written as null when unset under default serializer settings.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }

                public string ITRFormUpdatingInc { get; set; }

                /// <summary>
                /// UpdatingInc and RetrntoRedCarriedFL are each skipped when null, independently of
                /// the flag strings beside them.
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }

                public string UpdatedReturnDuringPeriod { get; set; }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// The initializer gives AssessmentYear a fixed string, so a new instance writes
                /// that value unless a caller overwrites it. Nothing here omits the property.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";

                /// <summary>
                /// ReasonsForUpdatingIncDtls has no attribute, so a null list is written as null
                /// rather than skipped. DateofNotice and DIN drop out when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    /// <summary>
                    /// Each reason is a single string with no guard, so a list entry with nothing
                    /// set is written as an object holding a null ReasonsForUpdatingIncome.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice)) return false;
                        else return true;
                    }

                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN)) return false;
                        else return true;
                    }

                }
                /// <summary>
                /// UnabsorbedDepreciation has no guard and is written even when null, while UDYear
                /// is skipped when null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }

                    [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }

                    public class UDYearJson
                    {
                        [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        /// <summary>
                        /// One row of UnabsorbedDepreciationYearDtls. UnabsorbedDepreciationYear
                        /// and ReturnType are written for every row, and ReturnFiledEffectFlg only
                        /// when non-empty.
                        /// </summary>
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }

                            public string ReturnFiledEffectFlg { get; set; }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false;
                                else return true;
                            }

                            public string ReturnType { get; set; }

                        }
                    }
                }

                /// <summary>
                /// ITRForm drops out when empty. AcknowledgementNo and OrigRetFiledDate have no
                /// guard and are written as plain strings, so no number or date format is checked
                /// here.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false;
                        else return true;
                    }

                    public string AcknowledgementNo { get; set; }

                    public string OrigRetFiledDate { get; set; }
                }
            }
            /// <summary>
            /// FundSrc and FundApply carry no attribute, so an unset one is written as null under
            /// default settings. NoBooksOfAccBS is skipped when null.
            /// </summary>
            public class PARTA_BSJSon
            {
                public FundSrcJSon FundSrc { get; set; }

                public FundapplyJSon FundApply { get; set; }

                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }

            }
            /// <summary>
            /// Totals are stored properties, not computed ones. TotFundSrc is written exactly as
            /// assigned, and because no long in the balance sheet classes has a ShouldSerialize
            /// method, a total of 0 is still written.
            /// </summary>
            public class FundSrcJSon
            {
                public PropfundJSon PropFund { get; set; }

                public LoanfundsJSon LoanFunds { get; set; }

                public long DeferredTax { get; set; }

                public AdvancesJson Advances { get; set; }


                /// <summary>
                /// TotalAdvances is not derived from its parts. With FromPrsn = 300 and FromOthers
                /// = 200 it stays 0 unless a caller sets it to 500.
                /// </summary>
                public class AdvancesJson
                {
                    public long FromPrsn { get; set; }

                    public long FromOthers { get; set; }

                    public long TotalAdvances { get; set; }
                }
                public long TotFundSrc { get; set; }
            }
            /// <summary>
            /// TotPropFund is independent of PropCap and ResrNSurp.TotResrNSurp here; any relation
            /// between them has to be kept by whoever fills the object.
            /// </summary>
            public class PropfundJSon
            {
                public long PropCap { get; set; }

                public ResrnsurpJSon ResrNSurp { get; set; }

                public long TotPropFund { get; set; }

            }
            /// <summary>
            /// Reserve components and TotResrNSurp are plain longs. A reserve that is 0 is written
            /// as 0, not dropped.
            /// </summary>
            public class ResrnsurpJSon
            {
                public long RevResr { get; set; }

                public long CapResr { get; set; }

                public long StatResr { get; set; }

                public long OthResr { get; set; }

                public long TotResrNSurp { get; set; }

            }
            /// <summary>
            /// The loan tree nests three levels: TotLoanFund sits above SecrLoan and UnsecrLoan,
            /// and the secured branch splits again into ForeignCurrLoan and RupeeLoan. Each level
            /// holds its own stored total.
            /// </summary>
            public class LoanfundsJSon
            {
                public SecrloanJSon SecrLoan { get; set; }

                public UnsecrloanJSon UnsecrLoan { get; set; }

                public long TotLoanFund { get; set; }

            }
            public class SecrloanJSon
            {
                public long ForeignCurrLoan { get; set; }

                public RupeeloanJSon RupeeLoan { get; set; }

                public long TotSecrLoan { get; set; }

            }
            /// <summary>
            /// TotRupeeLoan is not summed from FrmBank and FrmOthrs here; 700 and 300 give 1000
            /// only if a caller assigns it.
            /// </summary>
            public class RupeeloanJSon
            {
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotRupeeLoan { get; set; }

            }
            /// <summary>
            /// Same shape as RupeeloanJSon but at the unsecured level, with TotUnSecrLoan stored as
            /// assigned.
            /// </summary>
            public class UnsecrloanJSon
            {
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotUnSecrLoan { get; set; }

            }
            /// <summary>
            /// TotFundApply is stored, not computed. An unset child object such as FixedAsset is
            /// written as null while the total is still written.
            /// </summary>
            public class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }

                public InvestmentsJSon Investments { get; set; }

                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }

                public MiscadjustJSon MiscAdjust { get; set; }

                public long TotFundApply { get; set; }
            }
            /// <summary>
            /// NetBlock is not calculated from GrossBlock minus Depreciation. With 1000 and 250 it
            /// stays at whatever was assigned, 750 only if a caller sets it.
            /// </summary>
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                public long NetBlock { get; set; }

                public long CapWrkProg { get; set; }

                public long TotFixedAsset { get; set; }

            }
            /// <summary>
            /// Investments nest LongTermInv and TradeInv, each with its own stored subtotal beneath
            /// TotInvestments.
            /// </summary>
            public class InvestmentsJSon
            {
                public LongterminvJson LongTermInv { get; set; }

                public TradeinvJSon TradeInv { get; set; }

                public long TotInvestments { get; set; }

            }
            public class LongterminvJson
            {
                public long GovtOthSecQuoted { get; set; }

                public long GovOthSecUnQoted { get; set; }

                public long TotLongTermInv { get; set; }
            }
            public class TradeinvJSon
            {
                public long EquityShares { get; set; }

                public long PreferShares { get; set; }

                public long Debenture { get; set; }

                public long TotTradeInv { get; set; }
            }
            /// <summary>
            /// NetCurrAsset is not derived from TotCurrAssetLoanAdv and
            /// CurrLiabilitiesProv.TotCurrLiabilitiesProvision; it is written exactly as set.
            /// </summary>
            public class CurrassetloanadvJSon
            {
                public CurrassetJSon CurrAsset { get; set; }

                public LoanadvJSon LoanAdv { get; set; }

                public long TotCurrAssetLoanAdv { get; set; }

                public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }

                public long NetCurrAsset { get; set; }
            }
            /// <summary>
            /// Current assets combine two nested objects with plain figures; TotCurrAsset is
            /// written as assigned, whatever Inventories and CashOrBankBal hold.
            /// </summary>
            public class CurrassetJSon
            {
                public InventoriesJSon Inventories { get; set; }

                public long SndryDebtors { get; set; }

                public CashorbankbalJSon CashOrBankBal { get; set; }

                public long OthCurrAsset { get; set; }

                public long TotCurrAsset { get; set; }

            }
            /// <summary>
            /// TotInventries is stored alongside the four stock categories and is not checked
            /// against them.
            /// </summary>
            public class InventoriesJSon
            {
                public long StoresConsumables { get; set; }

                public long RawMatl { get; set; }

                public long StkInProcess { get; set; }

                public long FinOrTradGood { get; set; }

                public long TotInventries { get; set; }

            }
            public class CashorbankbalJSon
            {
                public long CashinHand { get; set; }

                public long BankBal { get; set; }

                public long TotCashOrBankBal { get; set; }

            }
            /// <summary>
            /// Loan and advance figures and TotLoanAdv are all written, 0 included.
            /// </summary>
            public class LoanadvJSon
            {
                public long AdvRecoverable { get; set; }

                public long Deposits { get; set; }

                public long BalWithRevAuth { get; set; }

                public long TotLoanAdv { get; set; }

            }
            /// <summary>
            /// Current liabilities and provisions each keep their own subtotal beneath
            /// TotCurrLiabilitiesProvision.
            /// </summary>
            public class CurrliabilitiesprovJSon
            {
                public CurrliabilitiesJSon CurrLiabilities { get; set; }

                public ProvisionsJSon Provisions { get; set; }

                public long TotCurrLiabilitiesProvision { get; set; }
            }
            public class CurrliabilitiesJSon
            {
                public long SundryCred { get; set; }

                public long LiabForLeasedAsset { get; set; }

                public long AccrIntonLeasedAsset { get; set; }

                public long AccrIntNotDue { get; set; }

                public long TotCurrLiabilities { get; set; }

            }
            public class ProvisionsJSon
            {
                public long ITProvision { get; set; }

                public long ELSuperAnnGratProvision { get; set; }

                public long OthProvision { get; set; }

                public long TotProvisions { get; set; }
            }
            /// <summary>
            /// MiscExpndr, DefTaxAsset and AccumaltedLosses feed nothing here; TotMiscAdjust is
            /// written as assigned.
            /// </summary>
            public class MiscadjustJSon
            {
                public long MiscExpndr { get; set; }

                public long DefTaxAsset { get; set; }

                public long AccumaltedLosses { get; set; }

                public long TotMiscAdjust { get; set; }

            }
            /// <summary>
            /// The four amounts have no guard and are written even at 0. The whole object
            /// disappears only when the parent's NoBooksOfAccBS reference is null.
            /// </summary>
            public class NobooksofaccbsJSon
            {
                public long TotSundryDbtAmt { get; set; }

                public long TotSundryCrdAmt { get; set; }

                public long TotStkInTradAmt { get; set; }

                public long CashBalAmt { get; set; }

            }
            /// <summary>
            /// OpeningInventory and ClosingStock have no attribute, so an unset one is written as
            /// null. CostOfGoodsPrdcd is stored, not computed from them.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set; }

                public ClosingstockJSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }

            }
            /// <summary>
            /// Besides opening stock, this class carries purchases, direct costs and factory
            /// overheads. TotalFactoryOverheads and TotalDebtsManfctrngAcc are written as assigned,
            /// not summed from the lines above them.
            /// </summary>
            public class OpeninginventoryJSon
            {
                public long OpngStckRawMat { get; set; }

                public long OpngStckWrkinPrgrs { get; set; }

                public long OpngInvntryTotal { get; set; }

                public long Purchases { get; set; }

                public long DirectWages { get; set; }

                public long DirectExpenses { get; set; }

                public long CarriageInward { get; set; }

                public long PowerAndFuel { get; set; }

                public long OthDirectExpenses { get; set; }

                public long IndirectWages { get; set; }

                public long FactoryRentAndRates { get; set; }

                public long FactoryInsurance { get; set; }

                public long FactoryFuelAndPower { get; set; }

                public long FactoryGeneralExpenses { get; set; }

                public long DeprctnOfFactoryMachinery { get; set; }

                public long TotalFactoryOverheads { get; set; }

                public long TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// ClsngStckTotal is independent of the raw material and work-in-progress figures and
            /// is written as set.
            /// </summary>
            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }

            }
            public partial class TradingaccountJSon
            {
                /// <summary>
                /// SaleOfGoods and SaleOfServices have no guard and are written even at 0.
                /// </summary>
                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                /// <summary>
                /// OtherOperatingRevenueDtls is skipped when null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
            }

        }

    }
}
