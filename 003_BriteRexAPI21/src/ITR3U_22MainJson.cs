/*
 * Nested data classes that Json.NET writes to, and reads from, one return document: general and
 * audit details, nature of business, a balance-sheet tree of fund sources and applications,
 * manufacturing and trading accounts, and a profit-and-loss section. Each C# property name is its
 * JSON key, each object property becomes a nested JSON object, and each List becomes a JSON array.
 * Output is pruned in two ways: ShouldSerialize methods drop null or empty strings, and
 * NullValueHandling.Ignore attributes drop null objects and lists. Every other property is written
 * as it stands. Total fields are plain stored values that nothing here computes or checks against
 * their parts.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class Parta_GEN2JSon
            {
                /// <summary>
                /// Audit  information
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }

                /// <summary>
                /// A null NatOfBus drops the whole key. When it is set, its inner NatureOfBusiness
                /// list has no attribute, so that key stays even if the list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }
            }

            /// <summary>
            /// Audit  information
            /// </summary>
            public partial class AuditinfoJSon
            {
                /// <summary>
                /// Tax audit under section 44AB Y/N
                /// </summary>
                public string LiableSec44AAflg { get; set; }

                /// <summary>
                /// section 44AB(a), 44AB (b), etc
                /// </summary>
                public string IncDclrdUs { get; set; }

                /// <summary>
                /// Whether Total sales, turnover or gross receipt of business does not exceed one crore rupees during the previous year. 
                /// --This should be Y or N only
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                /// <summary>
                /// Json.NET finds this method by the ShouldSerialize plus property-name convention
                /// and skips the key when it returns false. Null and "" are dropped, while "Y", "N"
                /// and even " " are written. Renaming the property without renaming the method
                /// breaks the pairing silently.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Whether aggregate of all amounts received , whether in cash or otherwise, during the previous year in business does not exceed five per cent of the said total sales, turnover or gross receipt in business --This should be Y/N
                /// </summary>
                public string AgrOFAllAmtsRcvd { get; set; }
                /// <summary>
                /// Each of these audit flags is filtered on its own, so an object with only some
                /// flags set writes only those keys.
                /// </summary>
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Whether aggregate of all amounts paid, whether in cash or otherwise, during the previous year in business does not exceed five per cent of the said total sales, turnover or gross -receipt in business --This shoul be Y/N only
                /// </summary>
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Tax audit under section 44AB Y/N
                /// </summary>
                public string LiableSec44ABflg { get; set; }

                /// <summary>
                /// Whether accounts compulsorily required to be audited under any other law? --This should be Y/N only
                /// </summary>
                public string AuditAccountantFlg { get; set; }
                /// <summary>
                /// AuditAccountantFlg and AuditReportFurnishDate are checked separately. Setting
                /// the flag while leaving the date empty writes the flag alone, because nothing
                /// here ties the two together.
                /// </summary>
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Date on which report of audit under the other law is furnished
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// The auditor fields from AuditorName through AuditDate each drop out
                /// independently when null or "". A partly filled auditor record therefore produces
                /// a partial set of keys, and nothing requires them to appear together.
                /// </summary>
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName))
                        return false;
                    else
                        return true;
                }

                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo))
                        return false;
                    else
                        return true;
                }

                public string AudFrmName { get; set; }
                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(AudFrmName))
                        return false;
                    else
                        return true;
                }

                public string AudFrmRegNo { get; set; }
                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(AudFrmRegNo))
                        return false;
                    else
                        return true;
                }

                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// This is only checked for null or empty. No length, digit or format check is made
                /// before it is written.
                /// </summary>
                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar))
                        return false;
                    else
                        return true;
                }

                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Tax audit under section 92E Y/N
                /// </summary>
                public string LiableSec92Eflg { get; set; }

                /// <summary>
                /// Method of accounting followed during the year --This should be Y/N only
                /// </summary>
                public string AccountAuditFlag { get; set; }
                /// <summary>
                /// Filtered like the other flags. LiableSec92Eflg just above has no method or
                /// attribute, so nothing at property level keeps it out of the output.
                /// </summary>
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// AuditDetails92E is a single object, not a list, and its key is omitted while it
                /// is null. Once it is set, its DateOfAudit has no filter and is written even if
                /// empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }

                /// <summary>
                /// Only null is ignored. An empty list is not null and serializes as [], so leave
                /// it null to omit the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }

                /// <summary>
                /// Elements are AuditReportDetailsJSon. The list key is dropped only when the list
                /// reference itself is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
            }

            public partial class AuditDetails92EJSon
            {
                /// <summary>
                /// Unfiltered: whenever AuditDetails92E is present, this key is written, even when
                /// null.
                /// </summary>
                public string DateOfAudit { get; set; }
            }

            public partial class AuditReportDetailsJSon
            {
                /// <summary>
                /// AuditReportAct, AuditedSection and OthAuditDtlsOthThanITAct have no filter.
                /// Example: an element with only AuditReportAct set writes those three keys and
                /// drops AuditReportActOthers, OtherITActFlag and DateOfAudit.
                /// </summary>
                public string AuditReportAct { get; set; }

                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(AuditReportActOthers))
                        return false;
                    else
                        return true;
                }

                public string AuditedSection { get; set; }

                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Unlike OtherITActFlag just above, this is written whether or not that flag is
                /// present.
                /// </summary>
                public string OthAuditDtlsOthThanITAct { get; set; }

                public string DateOfAudit { get; set; }
                /// <summary>
                /// DateOfAudit here drops out when empty. The same-named DateOfAudit in
                /// AuditdetailJSon and AuditDetails92EJSon has no such method, so one key name gets
                /// different handling depending on the class.
                /// </summary>
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
            }

            public partial class AuditdetailJSon
            {
                /// <summary>
                /// Only OthAuditDtls is filtered in this class. AuditedSection, AuditFlag and
                /// DateOfAudit are written for every element in the AuditDetails list.
                /// </summary>
                public string AuditedSection { get; set; }

                public string AuditFlag { get; set; }

                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls))
                        return false;
                    else
                        return true;
                }

                public string DateOfAudit { get; set; }
            }

            public partial class NatofbusJSon
            {
                /// <summary>
                /// No attribute, so a NatofbusJSon whose list is null still emits the
                /// NatureOfBusiness key.
                /// </summary>
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }

            public partial class NatureofbusinessJSon
            {
                /// <summary>
                /// Code is written for every entry. TradeName1 and Description are dropped when
                /// null or "", so an entry may carry the code alone.
                /// </summary>
                public string Code { get; set; }

                public string TradeName1 { get; set; }
                public bool ShouldSerializeTradeName1()
                {
                    if (string.IsNullOrEmpty(TradeName1))
                        return false;
                    else
                        return true;
                }

                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else
                        return true;
                }
            }

            public partial class PARTA_BSJSon
            {
                /// <summary>
                /// FundSrc and FundApply have no attribute, so they are written even when null.
                /// Only NoBooksOfAccBS is dropped when null.
                /// </summary>
                public FundsrcJSon FundSrc { get; set; }

                public FundapplyJSon FundApply { get; set; }

                /// <summary>
                /// check no books of accounts drop down condition for balance sheet
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }

            public partial class FundsrcJSon
            {
                /// <summary>
                /// Fund sources nest three levels deep: PropFund holds ResrNSurp, and LoanFunds
                /// holds SecrLoan, which holds RupeeLoan, beside UnsecrLoan.
                /// </summary>
                public PropfundJSon PropFund { get; set; }

                public LoanfundsJSon LoanFunds { get; set; }

                /// <summary>
                /// Every long in the balance-sheet classes defaults to 0 and has no ShouldSerialize
                /// method, so unset amounts are written as 0 rather than omitted.
                /// </summary>
                public long DeferredTax { get; set; }

                /// <summary>
                /// Stored as assigned. It is not summed from PropFund, LoanFunds and DeferredTax,
                /// so the caller must fill it.
                /// </summary>
                public long TotFundSrc { get; set; }
            }

            public partial class PropfundJSon
            {
                public long PropCap { get; set; }

                public ResrnsurpJSon ResrNSurp { get; set; }

                /// <summary>
                /// TotPropFund is not derived from PropCap and the reserves; if left unset, it is
                /// written as 0 even when the parts are filled.
                /// </summary>
                public long TotPropFund { get; set; }
            }

            public partial class ResrnsurpJSon
            {
                public long RevResr { get; set; }

                public long CapResr { get; set; }

                public long StatResr { get; set; }

                public long OthResr { get; set; }

                /// <summary>
                /// Holds whatever is assigned. Nothing sums RevResr, CapResr, StatResr and OthResr
                /// into it.
                /// </summary>
                public long TotResrNSurp { get; set; }
            }

            public partial class LoanfundsJSon
            {
                public SecrloanJSon SecrLoan { get; set; }

                public UnsecrloanJSon UnsecrLoan { get; set; }

                public long TotLoanFund { get; set; }
            }

            public partial class SecrloanJSon
            {
                public long ForeignCurrLoan { get; set; }

                /// <summary>
                /// RupeeloanJSon and UnsecrloanJSon share FrmBank and FrmOthrs but differ in their
                /// total's key (TotRupeeLoan and TotUnSecrLoan), so each class writes a different
                /// JSON shape.
                /// </summary>
                public RupeeloanJSon RupeeLoan { get; set; }

                public long TotSecrLoan { get; set; }
            }

            public partial class RupeeloanJSon
            {
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotRupeeLoan { get; set; }
            }

            public partial class UnsecrloanJSon
            {
                /// <summary>
                /// The same member names as RupeeloanJSon, but this is a separate type, so one
                /// cannot be assigned where the other is expected.
                /// </summary>
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotUnSecrLoan { get; set; }
            }

            public partial class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }

                public InvestmentsJSon Investments { get; set; }

                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }

                public MiscadjustJSon MiscAdjust { get; set; }

                /// <summary>
                /// Not computed from the four application groups. It must be set alongside them.
                /// </summary>
                public long TotFundApply { get; set; }
            }

            public partial class FixedassetJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                /// <summary>
                /// No arithmetic links the block figures. Example: GrossBlock 500 and Depreciation
                /// 100 with NetBlock unset serialize NetBlock as 0, not 400.
                /// </summary>
                public long NetBlock { get; set; }

                public long CapWrkProg { get; set; }

                public long TotFixedAsset { get; set; }
            }

            public partial class InvestmentsJSon
            {
                /// <summary>
                /// The C# type name's casing (LongterminvJson) has no effect on output. Only the
                /// property name LongTermInv becomes the key.
                /// </summary>
                public LongterminvJson LongTermInv { get; set; }

                public TradeinvJSon TradeInv { get; set; }

                public long TotInvestments { get; set; }
            }

            public partial class LongterminvJson
            {
                public long GovtOthSecQuoted { get; set; }

                public long GovOthSecUnQoted { get; set; }

                public long TotLongTermInv { get; set; }
            }

            public partial class TradeinvJSon
            {
                public long EquityShares { get; set; }

                public long PreferShares { get; set; }

                public long Debenture { get; set; }

                public long TotTradeInv { get; set; }
            }

            public partial class CurrassetloanadvJSon
            {
                public CurrassetJSon CurrAsset { get; set; }

                public LoanadvJSon LoanAdv { get; set; }

                public long TotCurrAssetLoanAdv { get; set; }

                /// <summary>
                /// Liabilities and provisions sit inside this current-asset object, next to the
                /// assets. NetCurrAsset is stored as given and is not worked out from the two.
                /// </summary>
                public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }

                public long NetCurrAsset { get; set; }
            }

            public partial class CurrassetJSon
            {
                public InventoriesJSon Inventories { get; set; }

                public long SndryDebtors { get; set; }

                public CashorbankbalJSon CashOrBankBal { get; set; }

                public long OthCurrAsset { get; set; }

                public long TotCurrAsset { get; set; }
            }

            public partial class InventoriesJSon
            {
                public long StoresConsumables { get; set; }

                public long RawMatl { get; set; }

                public long StkInProcess { get; set; }

                public long FinOrTradGood { get; set; }

                /// <summary>
                /// The JSON key is TotInventries exactly as spelled here. Changing the spelling
                /// changes the key that is written and read.
                /// </summary>
                public long TotInventries { get; set; }
            }

            public partial class CashorbankbalJSon
            {
                public long CashinHand { get; set; }

                public long BankBal { get; set; }

                public long TotCashOrBankBal { get; set; }
            }

            public partial class LoanadvJSon
            {
                public long AdvRecoverable { get; set; }

                public long Deposits { get; set; }

                public long BalWithRevAuth { get; set; }

                public long TotLoanAdv { get; set; }
            }

            public partial class CurrliabilitiesprovJSon
            {
                public CurrliabilitiesJSon CurrLiabilities { get; set; }

                public ProvisionsJSon Provisions { get; set; }

                public long TotCurrLiabilitiesProvision { get; set; }
            }

            public partial class CurrliabilitiesJSon
            {
                public long SundryCred { get; set; }

                public long LiabForLeasedAsset { get; set; }

                public long AccrIntonLeasedAsset { get; set; }

                public long AccrIntNotDue { get; set; }

                public long TotCurrLiabilities { get; set; }
            }
           
            public partial class ProvisionsJSon
            {
                /// <summary>
                /// Provision amounts are written as 0 when unset, and TotProvisions is not summed
                /// from them.
                /// </summary>
                public long ITProvision { get; set; }

                public long ELSuperAnnGratProvision { get; set; }

                public long OthProvision { get; set; }

                public long TotProvisions { get; set; }
            }

            public partial class MiscadjustJSon
            {
                public long MiscExpndr { get; set; }

                public long DefTaxAsset { get; set; }

                public long AccumaltedLosses { get; set; }

                public long TotMiscAdjust { get; set; }
            }

            public partial class NobooksofaccbsJSon
            {
                /// <summary>
                /// These four amounts are written only when NoBooksOfAccBS is non-null. Once it is
                /// present, all four appear, including any left at 0.
                /// </summary>
                public long TotSundryDbtAmt { get; set; }

                public long TotSundryCrdAmt { get; set; }

                public long TotStkInTradAmt { get; set; }

                public long CashBalAmt { get; set; }
            }

            public partial class ManufacturingaccountJSon
            {
                /// <summary>
                /// OpeningInventory carries more than opening stock: purchases, direct costs,
                /// factory overheads and TotalDebtsManfctrngAcc also sit in it. ClosingStock is a
                /// sibling object, and CostOfGoodsPrdcd is stored, not derived.
                /// </summary>
                public OpeninginventoryJSon OpeningInventory { get; set; }

                public ClosingstockJSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }
            }

            public partial class OpeninginventoryJSon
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

                /// <summary>
                /// Stored as assigned. It is not summed from the factory lines above.
                /// </summary>
                public long TotalFactoryOverheads { get; set; }

                public long TotalDebtsManfctrngAcc { get; set; }
            }

            public partial class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }
            }

            public partial class TradingaccountJSon
            {
                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                /// <summary>
                /// The list is dropped when null. Each element writes both OperatingRevenueName and
                /// OperatingRevenueAmt, because neither is filtered.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }

                public long OperatingRevenueTotal { get; set; }

                public long SalesGrossReceiptsTotal { get; set; }

                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// The property's type is the nested ExciseCustomsVATTradingJson. DutyTaxPayJson
                /// uses the same key name ExciseCustomsVAT with a different class that adds
                /// CustomDuty, CounterVailDuty and SplAddDuty, so each property needs its own
                /// nested type.
                /// </summary>
                public ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }

                public long ClsngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// The key is TardingAccTotCred as spelled, and its value is stored, not summed
                /// from revenue and closing stock.
                /// </summary>
                public long TardingAccTotCred { get; set; }

                public long OpngStckOfFinishedStcks { get; set; }

                public long Purchases { get; set; }

                public long DirectExpenses { get; set; }

                public long CarriageInward { get; set; }

                public long PowerAndFuel { get; set; }

                /// <summary>
                /// Each element writes NatureOfIncome and Amount, and the list key is omitted only
                /// when the list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }

                public long DirectExpensesTotal { get; set; }

                /// <summary>
                /// No attribute, so a null DutyTaxPay is still written as a key.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }

                public long GoodsCostPrdcdFrmMA { get; set; }

                public long GrossProfitFrmBusProf { get; set; }

                public partial class ExciseCustomsVATTradingJson
                {
                    /// <summary>
                    /// Without CustomDuty, CounterVailDuty and SplAddDuty, this shape has fewer
                    /// members than the duty-payment variant under DutyTaxPay.
                    /// </summary>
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
            /// Unlike its neighbours, this class is not declared partial, so every member it has
            /// must be declared here.
            /// </summary>
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }
                
                /// <summary>
                /// Nested within DutyTaxPayJson, it is referenced as
                /// DutyTaxPayJson.ExciseCustomsVATDutyTaxPayJson from outside.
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

                    /// <summary>
                    /// Stored as assigned. No code totals the duty and tax lines above.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }
            }

            public partial class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }

                public long OperatingRevenueAmt { get; set; }
            }

            public partial class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }

                public long Amount { get; set; }
            }

            public partial class PARTA_PLJSon
            {
                /// <summary>
                /// CreditsToPL, DebitsToPL, TaxProvAppr and NoBooksOfAccPL are written even when
                /// null. The presumptive-income lists and objects below are dropped when null.
                /// </summary>
                public CreditstoplJSon CreditsToPL { get; set; }

                public DebitstoplJSon DebitsToPL { get; set; }

                public TaxprovapprJSon TaxProvAppr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }

                /// <summary>
                /// These three totals have no filter, so they are written as 0 even when both 44AE
                /// lists are null and omitted.
                /// </summary>
                public long TotalNumOfMonths { get; set; }

                public long TotalPrsumptvIncUs44EGoods { get; set; }

                public long TotalPrsumptvIncUs44E { get; set; }

                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
            }
        }
    }
}
