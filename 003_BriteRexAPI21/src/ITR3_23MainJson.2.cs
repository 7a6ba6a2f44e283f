/*
 * Defines the nested data classes that Newtonsoft.Json (Json.NET) reads from and writes to one
 * JSON document. Container classes hold child objects or lists of detail rows, and leaf classes
 * hold string and long values. Whether a property reaches the output is decided in three ways. A
 * public bool ShouldSerialize<Name>() method drops a string when it is null or empty and a long
 * when it is zero. A JsonProperty attribute with NullValueHandling.Ignore drops a null object or
 * list. Any other property is written as is, so under default settings an unset string or object
 * appears as null and an unset long as 0; none of these rules affect reading, and no class here
 * computes any value, so totals stay 0 unless the caller assigns them.
 */
namespace BriteRex.API21
{


    
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class AssesseerepJSon
            {
                /// <summary>
                /// Json.NET pairs this property with ShouldSerializeRepAadhaar purely by name.
                /// Renaming one without the other breaks the pairing silently, and the key is then
                /// written even when empty.
                /// </summary>
                public string RepAadhaar { get; set; }

                /// <summary>
                /// Returns false for null or empty, so the key is left out of the output. Any other
                /// text is written, including text of only spaces, because string.IsNullOrEmpty
                /// does not trim.
                /// </summary>
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(this.RepAadhaar)) return false;
                    else
                        return true;
                }
            }
          
            /// <summary>
            /// Wraps the director rows. The list has neither a ShouldSerialize method nor
            /// NullValueHandling.Ignore, so an unset list is written as a JSON null rather than
            /// dropped.
            /// </summary>
            public class CompdirectorprvyrJSon
            {

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.CompdirectorprvyrdtlJSon> CompDirectorPrvYrDtls { get; set; }
            }

            /// <summary>
            /// One row of CompDirectorPrvYrDtls. NameOfCompany, CompanyType and SharesTypes are
            /// written even when null, while PAN and DIN are dropped when null or empty.
            /// </summary>
            public class CompdirectorprvyrdtlJSon
            {

                public string NameOfCompany { get; set; }
                public string CompanyType { get; set; }
                public string PAN { get; set; }
                /// <summary>
                /// Example: a row with PAN null and DIN set writes a DIN key but no PAN key.
                /// </summary>
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(this.PAN)) return false;
                    else
                        return true;
                }
                public string SharesTypes { get; set; }
                public string DIN { get; set; }
                /// <summary>
                /// Same test as ShouldSerializePAN, applied to DIN. The two checks are independent,
                /// so either key can appear without the other.
                /// </summary>
                public bool ShouldSerializeDIN()
                {
                    if (string.IsNullOrEmpty(this.DIN)) return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// List wrapper like CompdirectorprvyrJSon. A null list is written as null.
            /// </summary>
            public class PartnerinfirmJSon
            {

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
            }

            /// <summary>
            /// No member here has a ShouldSerialize method, so both keys appear even when null.
            /// </summary>
            public class PartnerinfirmdtlJSon
            {

                public string NameOfFirm { get; set; }
                /// <summary>
                /// Unlike PAN in the director and unlisted-share rows, this PAN is emitted even
                /// when null or empty.
                /// </summary>
                public string PAN { get; set; }
            }

            /// <summary>
            /// Wraps the unlisted-share rows. The list is written even when null.
            /// </summary>
            public class HeldunlistedeqshrpryrJSon
            {
               

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
            }

            /// <summary>
            /// One holding row. The opening and closing balance fields have no ShouldSerialize
            /// method and are written even at 0. The acquisition, price and transfer longs are each
            /// dropped at exactly 0, and DateOfSubscrPurchase is dropped when null or empty.
            /// </summary>
            public class HeldunlistedeqshrpryrdtlJSon
            {

                public string NameOfCompany { get; set; }
                public string CompanyType { get; set; }
                public string PAN { get; set; }
                /// <summary>
                /// Dropped when null or empty, the same test used for PAN in
                /// CompdirectorprvyrdtlJSon.
                /// </summary>
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(this.PAN)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// Example: opening 100 shares, nothing bought or sold, closing 100. The row writes
                /// the OpngBal and ClsngBal keys and omits all six acquisition, price and transfer
                /// keys, because each is 0.
                /// </summary>
                public long OpngBalNumberOfShares { get; set; }
                public long OpngBalCostOfAcquisition { get; set; }
                public long ShrAcqDurYrNumberOfShares { get; set; }
                /// <summary>
                /// The test is != 0, so a negative count is still written. Only an exact zero is
                /// suppressed.
                /// </summary>
                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                {
                    if (this.ShrAcqDurYrNumberOfShares != 0) return true;
                    else
                        return false;
                }

                /// <summary>
                /// Kept as a string with no format check. Any non-empty text is written exactly as
                /// given.
                /// </summary>
                public string DateOfSubscrPurchase { get; set; }

                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(this.DateOfSubscrPurchase)) return false;
                    else
                        return true;
                }
                
                public long FaceValuePerShare { get; set; }

                /// <summary>
                /// The three per-share prices below all follow this rule. Because 0 means omit, a
                /// real price of 0 cannot be sent as an explicit key.
                /// </summary>
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (this.FaceValuePerShare != 0) return true;
                    else
                        return false;
                }
                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (this.IssuePricePerShare != 0) return true;
                    else
                        return false;
                }
                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (this.PurchasePricePerShare != 0) return true;
                    else
                        return false;
                }

                /// <summary>
                /// Tested separately from ShrTrnfSaleConsideration. A row can therefore carry a
                /// consideration with no share count, or a count with no consideration.
                /// </summary>
                public long ShrTrnfNumberOfShares { get; set; }
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (this.ShrTrnfNumberOfShares != 0) return true;
                    else
                        return false;
                }
                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (this.ShrTrnfSaleConsideration != 0) return true;
                    else
                        return false;
                }
                /// <summary>
                /// The closing figures are plain properties. Nothing in this class derives them
                /// from the opening, acquired and transferred values, so keeping them consistent is
                /// up to the caller.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }
                public long ClsngBalCostOfAcquisition { get; set; }
            }
           

            /// <summary>
            /// Both children are dropped when null instead of being written as null. An empty but
            /// non-null object is still written as {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.AuditinfoJSon AuditInfo { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.NatofbusJSon NatOfBus { get; set; }
            }

            /// <summary>
            /// LiableSec44AAflg, IncDclrdUs and LiableSec44ABflg have no ShouldSerialize method and
            /// are written even when null. The other string flags, dates and auditor fields are
            /// dropped when null or empty.
            /// </summary>
            public class AuditinfoJSon
            {

                public string LiableSec44AAflg { get; set; }

                public string IncDclrdUs { get; set; }

                /// <summary>
                /// These amounts are strings, so the test is on text. "0" is non-empty and is
                /// written, unlike the long fields elsewhere in this file that vanish at zero.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(this.TotalSalesExcOneCr)) return false;
                    else
                        return true;
                }

                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(this.AgrOFAllAmtsRcvd)) return false;
                    else
                        return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(this.AgrOFAllPayMade)) return false;
                    else
                        return true;
                }
                public string LiableSec44ABflg { get; set; }
                public string AuditAccountantFlg { get; set; }
                /// <summary>
                /// AuditAccountantFlg is dropped when null or empty, whereas LiableSec44ABflg just
                /// above it is always present.
                /// </summary>
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(this.AuditAccountantFlg)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dates here are free text. This class does no parsing or format checking.
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(this.AuditReportFurnishDate)) return false;
                    else
                        return true;
                }
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(this.AuditorName)) return false;
                    else
                        return true;
                }
                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(this.AuditorMemNo)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// The four firm fields are checked one by one. A partly filled firm, such as a
                /// name with an empty registration number, emits only the filled keys.
                /// </summary>
                public string AudFrmName { get; set; }

                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(this.AudFrmName)) return false;
                    else
                        return true;
                }
                public string AudFrmRegNo { get; set; }

                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(this.AudFrmRegNo)) return false;
                    else
                        return true;
                }
                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(this.AudFrmPAN)) return false;
                    else
                        return true;
                }
                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(this.AudFrmAadhaar)) return false;
                    else
                        return true;
                }
                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(this.AuditDate)) return false;
                    else
                        return true;
                }
                /// <summary>
                /// LiableSec92Eflg is emitted even when null, while AccountAuditFlag right after it
                /// is dropped when empty.
                /// </summary>
                public string LiableSec92Eflg { get; set; }
                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(this.AccountAuditFlag)) return false;
                    else
                        return true;
                }

                /// <summary>
                /// The attribute only tests for null. A null child or list is left out, but an
                /// empty list is still written as [].
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.AuditDetails92EJSon AuditDetails92E { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.AuditdetailJSon> AuditDetails { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.AuditReportDetailsJSon> AuditReportDetails { get; set; }
            }

            /// <summary>
            /// Its single date has no ShouldSerialize method, so an unset date is written as null.
            /// </summary>
            public class AuditDetails92EJSon
            {

                public string DateOfAudit { get; set; }
            }

            /// <summary>
            /// AuditReportAct, AuditedSection and OthAuditDtlsOthThanITAct are written even when
            /// null. AuditReportActOthers, OtherITActFlag and DateOfAudit are dropped when null or
            /// empty.
            /// </summary>
            public class AuditReportDetailsJSon
            {

                public string AuditReportAct { get; set; }
                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(this.AuditReportActOthers)) return false;
                    else
                        return true;
                }
                public string AuditedSection { get; set; }
                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(this.OtherITActFlag)) return false;
                    else
                        return true;
                }
                public string OthAuditDtlsOthThanITAct { get; set; }
                public string DateOfAudit { get; set; }
                /// <summary>
                /// Unlike DateOfAudit in AuditdetailJSon and AuditDetails92EJSon, this one is
                /// omitted when empty.
                /// </summary>
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(this.DateOfAudit)) return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Only OthAuditDtls is conditional. AuditedSection, AuditFlag and DateOfAudit are
            /// written even when null.
            /// </summary>
            public class AuditdetailJSon
            {

                public string AuditedSection { get; set; }

                public string AuditFlag { get; set; }

                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(this.OthAuditDtls)) return false;
                    else
                        return true;
                }

                public string DateOfAudit { get; set; }
            }

            /// <summary>
            /// Wraps the nature-of-business rows. The list is written even when null, though the
            /// whole object is dropped when Parta_GEN2JSon.NatOfBus is null.
            /// </summary>
            public class NatofbusJSon
            {

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }

            /// <summary>
            /// Code is written even when null. TradeName1 and Description are dropped when null or
            /// empty, so a row with only a code serializes to one key.
            /// </summary>
            public class NatureofbusinessJSon
            {

                public string Code { get; set; }

                public string TradeName1 { get; set; }
                public bool ShouldSerializeTradeName1()
                {
                    if (string.IsNullOrEmpty(this.TradeName1)) return false;
                    else
                        return true;
                }


                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description)) return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// FundSrc and FundApply are written as null when unset, while NoBooksOfAccBS is
            /// dropped when null. A document can therefore carry FundSrc and FundApply with no
            /// NoBooksOfAccBS key.
            /// </summary>
            public class PARTA_BSJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.FundSrcJSon FundSrc { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.FundapplyJSon FundApply { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }

            /// <summary>
            /// Every amount in this class and in the nested classes below it is a long with no
            /// ShouldSerialize method, so zeros are written explicitly. TotFundSrc is not summed
            /// from the children and stays 0 unless assigned.
            /// </summary>
            public class FundSrcJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.PropfundJSon PropFund { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.LoanfundsJSon LoanFunds { get; set; }

                /// <summary>
                /// A plain long beside two child objects and a nested object. Its key is written
                /// even at 0.
                /// </summary>
                public long DeferredTax { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.FundSrcJSon.AdvancesJson Advances { get; set; }

                public long TotFundSrc { get; set; }

                /// <summary>
                /// Nested inside FundSrcJSon, so its full type name differs from the top-level
                /// classes. TotalAdvances is stored, not calculated from FromPrsn and FromOthers.
                /// </summary>
                public class AdvancesJson
                {

                    public long FromPrsn { get; set; }

                    public long FromOthers { get; set; }

                    public long TotalAdvances { get; set; }
                }
            }

            /// <summary>
            /// TotPropFund is stored, not derived. For example, PropCap 500 with TotResrNSurp 200
            /// still leaves TotPropFund at 0 until the caller assigns it.
            /// </summary>
            public class PropfundJSon
            {

                public long PropCap { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.ResrnsurpJSon ResrNSurp { get; set; }

                public long TotPropFund { get; set; }
            }

            /// <summary>
            /// Holds four reserve amounts and a stored total. Every key is written, even at 0.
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
            /// A null SecrLoan or UnsecrLoan is written as null rather than omitted, because
            /// neither has NullValueHandling.Ignore.
            /// </summary>
            public class LoanfundsJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.SecrloanJSon SecrLoan { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.UnsecrloanJSon UnsecrLoan { get; set; }

                public long TotLoanFund { get; set; }
            }

            /// <summary>
            /// Sits at FundSrc, then LoanFunds, then SecrLoan. RupeeLoan is one level deeper, and
            /// TotSecrLoan is not computed from ForeignCurrLoan and RupeeLoan.
            /// </summary>
            public class SecrloanJSon
            {

                public long ForeignCurrLoan { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.RupeeloanJSon RupeeLoan { get; set; }

                public long TotSecrLoan { get; set; }
            }

            /// <summary>
            /// Has the same three members as UnsecrloanJSon, but the two are separate types and
            /// cannot be assigned to each other.
            /// </summary>
            public class RupeeloanJSon
            {

                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotRupeeLoan { get; set; }
            }

            /// <summary>
            /// The total here is stored like every other total in this file; FrmBank and FrmOthrs
            /// are not added into it.
            /// </summary>
            public class UnsecrloanJSon
            {

                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotUnSecrLoan { get; set; }
            }

            /// <summary>
            /// Four child objects plus a stored total. None of the children is dropped when null.
            /// </summary>
            public class FundapplyJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.FixedassetJSon FixedAsset { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.InvestmentsJSon Investments { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.MiscadjustJSon MiscAdjust { get; set; }

                public long TotFundApply { get; set; }
            }

            /// <summary>
            /// NetBlock and TotFixedAsset are separate stored fields. Nothing here subtracts
            /// Depreciation from GrossBlock or adds CapWrkProg.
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
            /// The class name LongterminvJson differs in casing from its siblings, but only
            /// property names become JSON keys, so the type name does not appear in the output.
            /// </summary>
            public class InvestmentsJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.LongterminvJson LongTermInv { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.TradeinvJSon TradeInv { get; set; }

                public long TotInvestments { get; set; }
            }

            public class LongterminvJson
            {

                public long GovtOthSecQuoted { get; set; }

                public long GovOthSecUnQoted { get; set; }

                public long TotLongTermInv { get; set; }
            }

            /// <summary>
            /// Three investment amounts and a stored total, each written at 0.
            /// </summary>
            public class TradeinvJSon
            {

                public long EquityShares { get; set; }

                public long PreferShares { get; set; }

                public long Debenture { get; set; }

                public long TotTradeInv { get; set; }
            }

            /// <summary>
            /// Groups current assets and loans with current liabilities. NetCurrAsset is stored
            /// alongside both totals and is not computed from them.
            /// </summary>
            public class CurrassetloanadvJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CurrassetJSon CurrAsset { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.LoanadvJSon LoanAdv { get; set; }

                public long TotCurrAssetLoanAdv { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }

                public long NetCurrAsset { get; set; }
            }

            /// <summary>
            /// Two child objects are mixed with plain amounts here. A null Inventories or
            /// CashOrBankBal is written as null.
            /// </summary>
            public class CurrassetJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.InventoriesJSon Inventories { get; set; }

                public long SndryDebtors { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CashorbankbalJSon CashOrBankBal { get; set; }

                public long OthCurrAsset { get; set; }

                public long TotCurrAsset { get; set; }
            }

            /// <summary>
            /// With no JsonProperty names, each property name is the exact JSON key. The spelling
            /// of TotInventries is therefore part of the format, and renaming it changes the key.
            /// </summary>
            public class InventoriesJSon
            {

                public long StoresConsumables { get; set; }

                public long RawMatl { get; set; }

                public long StkInProcess { get; set; }

                public long FinOrTradGood { get; set; }

                public long TotInventries { get; set; }
            }

            /// <summary>
            /// Two balances and a stored total, each written at 0.
            /// </summary>
            public class CashorbankbalJSon
            {

                public long CashinHand { get; set; }

                public long BankBal { get; set; }

                public long TotCashOrBankBal { get; set; }
            }

            /// <summary>
            /// Same pattern: three amounts and a total that is not summed here.
            /// </summary>
            public class LoanadvJSon
            {

                public long AdvRecoverable { get; set; }

                public long Deposits { get; set; }

                public long BalWithRevAuth { get; set; }

                public long TotLoanAdv { get; set; }
            }

            /// <summary>
            /// Two child objects, each written as null when unset, plus a stored total.
            /// </summary>
            public class CurrliabilitiesprovJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CurrliabilitiesJSon CurrLiabilities { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.ProvisionsJSon Provisions { get; set; }

                public long TotCurrLiabilitiesProvision { get; set; }
            }

            /// <summary>
            /// Four liability amounts and a stored total.
            /// </summary>
            public class CurrliabilitiesJSon
            {

                public long SundryCred { get; set; }

                public long LiabForLeasedAsset { get; set; }

                public long AccrIntonLeasedAsset { get; set; }

                public long AccrIntNotDue { get; set; }

                public long TotCurrLiabilities { get; set; }
            }

            /// <summary>
            /// Three provision amounts and a stored total.
            /// </summary>
            public class ProvisionsJSon
            {

                public long ITProvision { get; set; }

                public long ELSuperAnnGratProvision { get; set; }

                public long OthProvision { get; set; }

                public long TotProvisions { get; set; }
            }

            /// <summary>
            /// Three adjustment amounts and a stored total, each written even at 0.
            /// </summary>
            public class MiscadjustJSon
            {

                public long MiscExpndr { get; set; }

                public long DefTaxAsset { get; set; }

                public long AccumaltedLosses { get; set; }

                public long TotMiscAdjust { get; set; }
            }

            /// <summary>
            /// The four amounts are written as 0 when unset. The whole object is dropped only when
            /// PARTA_BSJSon.NoBooksOfAccBS is null.
            /// </summary>
            public class NobooksofaccbsJSon
            {

                public long TotSundryDbtAmt { get; set; }

                public long TotSundryCrdAmt { get; set; }

                public long TotStkInTradAmt { get; set; }

                public long CashBalAmt { get; set; }
            }

            /// <summary>
            /// OpeningInventory and ClosingStock are written as null when unset. CostOfGoodsPrdcd
            /// is a stored amount, not derived from the two children.
            /// </summary>
            public class ManufacturingaccountJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.OpeninginventoryJSon OpeningInventory { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.ClosingstockJSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Besides opening stock, this class holds purchases, wages, direct expenses and
            /// factory overhead lines. TotalFactoryOverheads and TotalDebtsManfctrngAcc are stored,
            /// not summed.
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
            /// Two closing amounts and a stored total.
            /// </summary>
            public class ClosingstockJSon
            {

                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Only the two lists are dropped when null. Every long is written, including 0, and
            /// ExciseCustomsVAT and DutyTaxPay are written as null when unset.
            /// </summary>
            public class TradingaccountJSon
            {

                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }

                public long OperatingRevenueTotal { get; set; }

                public long SalesGrossReceiptsTotal { get; set; }

                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// This ExciseCustomsVAT uses ExciseCustomsVATTradingJson, which lacks CustomDuty,
                /// CounterVailDuty and SplAddDuty. DutyTaxPay.ExciseCustomsVAT uses a different
                /// nested type that has them, so the same key name carries two shapes.
                /// </summary>
                public BriteRex.API21.ITR3_23MainJson.ITRJSon.TradingaccountJSon.ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }

                public long ClsngStckOfFinishedStcks { get; set; }

                public long TardingAccTotCred { get; set; }

                public long OpngStckOfFinishedStcks { get; set; }

                public long Purchases { get; set; }

                public long DirectExpenses { get; set; }

                public long CarriageInward { get; set; }

                public long PowerAndFuel { get; set; }

                /// <summary>
                /// The element type is OtherincdtlJSon, not the OtherIncDtlsJSon used by
                /// OthincomeJSon. Both have NatureOfIncome and Amount, but they are distinct types
                /// and not interchangeable in code.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.OtherincdtlJSon> OtherIncDtls { get; set; }

                public long DirectExpensesTotal { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.DutyTaxPayJson DutyTaxPay { get; set; }

                public long GoodsCostPrdcdFrmMA { get; set; }

                public long GrossProfitFrmBusProf { get; set; }

                public long TurnoverIntradayTrd { get; set; }

                public long IncomeIntradayTrd { get; set; }

                /// <summary>
                /// Nested inside TradingaccountJSon. TotExciseCustomsVAT is stored, not added up
                /// from the lines above it.
                /// </summary>
                public class ExciseCustomsVATTradingJson
                {

                    public long UnionExciseDuty { get; set; }

                    public long ServiceTax { get; set; }

                    public long VATorSaleTax { get; set; }

                    public long CentralGoodServiceTax { get; set; }

                    public long StateGoodServiceTax { get; set; }

                    public long IntegratedGoodServiceTax { get; set; }

                    public long UnionTerrGoodServiceTax { get; set; }

                    public long OthDutyTaxCess { get; set; }

                    public long TotExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// Has a single member, the nested duty object, which is written as null when unset.
            /// </summary>
            public class DutyTaxPayJson
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.DutyTaxPayJson.ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }

                /// <summary>
                /// Nested inside DutyTaxPayJson, and it carries three more duty fields than
                /// ExciseCustomsVATTradingJson.
                /// </summary>
                public class ExciseCustomsVATDutyTaxPayJson
                {

                    public long CustomDuty { get; set; }

                    public long CounterVailDuty { get; set; }

                    public long SplAddDuty { get; set; }

                    public long UnionExciseDuty { get; set; }

                    public long ServiceTax { get; set; }

                    public long VATorSaleTax { get; set; }

                    public long CentralGoodServiceTax { get; set; }

                    public long StateGoodServiceTax { get; set; }

                    public long IntegratedGoodServiceTax { get; set; }

                    public long UnionTerrGoodServiceTax { get; set; }

                    public long OthDutyTaxCess { get; set; }

                    public long TotExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// One row of OtherOperatingRevenueDtls. The name is written even when null, and the
            /// amount even at 0.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {

                public string OperatingRevenueName { get; set; }

                public long OperatingRevenueAmt { get; set; }
            }

            /// <summary>
            /// The element type of TradingaccountJSon.OtherIncDtls.
            /// </summary>
            public class OtherincdtlJSon
            {

                public string NatureOfIncome { get; set; }

                public long Amount { get; set; }
            }

            /// <summary>
            /// The 44AD, 44ADA and 44AE children and lists are dropped when null, so only the ones
            /// that are set appear. CreditsToPL, DebitsToPL, TaxProvAppr and NoBooksOfAccPL are
            /// written as null when unset.
            /// </summary>
            public class PARTA_PLJSon
            {

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.CreditstoplJSon CreditsToPL { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.DebitstoplJSon DebitsToPL { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.TaxprovapprJSon TaxProvAppr { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.NatOfBus44ADJSon> NatOfBus44AD { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.NatOfBus44AEJSon> NatOfBus44AE { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }

                /// <summary>
                /// These three longs are written even at 0, unlike GrossProfit and Expenditure
                /// further down.
                /// </summary>
                public long TotalNumOfMonths { get; set; }

                public long TotalPrsumptvIncUs44EGoods { get; set; }

                public long TotalPrsumptvIncUs44E { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.NobooksofaccplJSon NoBooksOfAccPL { get; set; }

                public long TurnverFrmSpecActivity { get; set; }

                public long GrossProfit { get; set; }
                /// <summary>
                /// GrossProfit and Expenditure are dropped at exactly 0, while
                /// TurnverFrmSpecActivity and NetIncomeFrmSpecActivity are written at 0. Example:
                /// turnover 1000 with both of these at 0 writes only the turnover and net income
                /// keys.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (this.GrossProfit != 0) return true;
                    else
                        return false;
                }
                public long Expenditure { get; set; }
                public bool ShouldSerializeExpenditure()
                {
                    if (this.Expenditure != 0) return true;
                    else
                        return false;
                }
                public long NetIncomeFrmSpecActivity { get; set; }
            }

            /// <summary>
            /// GrossProfitTrnsfFrmTrdAcc is not copied from
            /// TradingaccountJSon.GrossProfitFrmBusProf, and TotCreditsToPL is not summed; both are
            /// stored and written as given.
            /// </summary>
            public class CreditstoplJSon
            {

                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                public BriteRex.API21.ITR3_23MainJson.ITRJSon.OthincomeJSon OthIncome { get; set; }

                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Every income line is written even at 0, and the OtherIncDtls list is dropped when
            /// null. TotOthIncome is stored, not computed from the lines or the list rows.
            /// </summary>
            public class OthincomeJSon
            {

                public long RentInc { get; set; }

                public long Comissions { get; set; }

                public long Dividends { get; set; }

                public long InterestInc { get; set; }

                public long ProfitOnSaleFixedAsset { get; set; }

                public long ProfitOnInvChrSTT { get; set; }

                public long ProfitOnOthInv { get; set; }

                public long ProfitOnCurrFluct { get; set; }

                public long ProfitOnCnvInvntryToCapAsst { get; set; }

                public long ProfitOnAgriIncome { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public System.Collections.Generic.List<BriteRex.API21.ITR3_23MainJson.ITRJSon.OtherIncDtlsJSon> OtherIncDtls { get; set; }

                public long MiscOthIncome { get; set; }

                public long TotOthIncome { get; set; }
            }

            public partial class OtherIncDtlsJSon
            {

                /// <summary>
                /// Rows of OthincomeJSon.OtherIncDtls. NatureOfIncome is written even when null,
                /// and Amount even at 0.
                /// </summary>
                public string NatureOfIncome { get; set; }

                public long Amount { get; set; }
            }
        }
    }
}
