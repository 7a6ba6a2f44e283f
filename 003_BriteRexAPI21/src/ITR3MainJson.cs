/*
 * Defines the nested data classes that Json.NET (Newtonsoft.Json) writes to, and reads from, the
 * audit details, business codes, balance sheet, manufacturing account, trading account and
 * profit-and-loss sections of a return document. The classes hold only stored values. A caller
 * fills the object graph and the serializer walks it. No total, net or derived figure is computed
 * or checked anywhere in this file. The output shape is trimmed in two ways: ShouldSerialize
 * methods, which Json.NET finds by name and uses to drop empty strings or zero amounts, and
 * NullValueHandling.Ignore attributes, which drop null objects and lists.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            public partial class AuditinfoJSon
            {
                /// <summary>
                /// Json.NET calls this by naming convention before it writes AgrOFAllPayMade.
                /// Returning false for null or "" removes the key entirely, so an empty answer and
                /// a missing one look the same in the JSON. A single space is not empty, so " " is
                /// still written.
                /// </summary>
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade)) { return false; }
                    else { return true; }
                }
                /// <summary>
                /// LiableSec44ABflg has no ShouldSerialize method and no attribute, and neither
                /// does LiableSec92Eflg below. Whether a null value is written for them depends
                /// only on the serializer settings in use. Unlike their neighbours, an empty string
                /// here appears in the output as "".
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg)) { return false; }
                    else { return true; }
                }
                /// <summary>
                /// Dates are plain strings. No format or validity check happens here, so whatever
                /// text is set is emitted unchanged, and an empty string is dropped like a missing
                /// one.
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate)) { return false; }
                    else { return true; }
                }
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName)) { return false; }
                    else { return true; }
                }
                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo)) { return false; }
                    else { return true; }
                }
                public string AudFrmName { get; set; }
                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(AudFrmName)) { return false; }
                    else { return true; }
                }
                public string AudFrmRegNo { get; set; }
                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(AudFrmRegNo)) { return false; }
                    else { return true; }
                }
                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN)) { return false; }
                    else { return true; }
                }
                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar)) { return false; }
                    else { return true; }
                }
                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate)) { return false; }
                    else { return true; }
                }
                public string LiableSec92Eflg { get; set; }
                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag)) { return false; }
                    else { return true; }
                }
                /// <summary>
                /// NullValueHandling.Ignore acts only on null. Leaving AuditDetails92E unset drops
                /// the key, but a new empty AuditDetails92EJSon is still written as an object.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }
                /// <summary>
                /// For these lists, null omits the key while an empty list is still written as [].
                /// To make the key disappear, a caller must leave the list null rather than clear
                /// it.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
            }
            /// <summary>
            /// When the parent writes this object, DateOfAudit is always included because the class
            /// has no conditional method. The value is emitted whether it is null or "".
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
            }
            /// <summary>
            /// Describes one audit-report row. AuditReportAct, AuditedSection and
            /// OthAuditDtlsOthThanITAct are always written. AuditReportActOthers, OtherITActFlag
            /// and DateOfAudit are dropped when null or empty. For example, a row with only
            /// AuditReportAct and AuditedSection filled produces three keys, with
            /// OthAuditDtlsOthThanITAct written as null unless the settings suppress nulls.
            /// </summary>
            public class AuditReportDetailsJSon
            {
                public string AuditReportAct { get; set; }
                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(AuditReportActOthers)) { return false; }
                    else { return true; }
                }
                public string AuditedSection { get; set; }
                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag)) { return false; }
                    else { return true; }
                }
                public string OthAuditDtlsOthThanITAct { get; set; }
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) { return false; }
                    else { return true; }
                }
            }
            /// <summary>
            /// Here only OthAuditDtls is conditional. DateOfAudit is always written, unlike the
            /// field of the same name in AuditReportDetailsJSon, which is dropped when empty.
            /// </summary>
            public class AuditdetailJSon
            {
                public string AuditedSection { get; set; }
                public string AuditFlag { get; set; }
                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls)) { return false; }
                    else { return true; }
                }
                public string DateOfAudit { get; set; }
            }

            /// <summary>
            /// NatureOfBusiness has no NullValueHandling attribute, so a null list follows the
            /// serializer's global null setting instead of being dropped.
            /// </summary>
            public class NatofbusJSon
            {
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }

            public class NatureofbusinessJSon
            {
                public string Code { get; set; }
            }

            /// <summary>
            /// FundSrc and FundApply carry no attribute and follow the global null setting.
            /// NoBooksOfAccBS is omitted whenever it is null.
            /// </summary>
            public class PARTA_BSJSon
            {
                public FundsrcJSon FundSrc { get; set; }
                public FundapplyJSon FundApply { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }
            public class FundsrcJSon
            {
                public PropfundJSon PropFund { get; set; }
                public LoanfundsJSon LoanFunds { get; set; }
                /// <summary>
                /// Amounts are long value types, so they can never be null and default to 0. A
                /// FundsrcJSon created without setting DeferredTax still emits the key with 0.
                /// NullValueHandling cannot suppress a zero; only a ShouldSerialize method, as used
                /// further down, does that.
                /// </summary>
                public long DeferredTax { get; set; }
                /// <summary>
                /// TotFundSrc is stored exactly as set. Nothing here adds up PropFund, LoanFunds
                /// and DeferredTax, so the caller alone keeps it consistent.
                /// </summary>
                public long TotFundSrc { get; set; }
            }
            public class PropfundJSon
            {
                public long PropCap { get; set; }
                public ResrnsurpJSon ResrNSurp { get; set; }
                public long TotPropFund { get; set; }
            }
            public class ResrnsurpJSon
            {
                public long RevResr { get; set; }
                public long CapResr { get; set; }
                public long StatResr { get; set; }
                public long OthResr { get; set; }
                public long TotResrNSurp { get; set; }
            }
            /// <summary>
            /// Nests secured and unsecured loans in separate objects. TotLoanFund is an independent
            /// stored value, not a sum taken from them.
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
            /// RupeeloanJSon and UnsecrloanJSon share the FrmBank and FrmOthrs keys and differ only
            /// in the name of their total. They are separate types, so a change to one does not
            /// affect the other.
            /// </summary>
            public class RupeeloanJSon
            {
                public long FrmBank { get; set; }
                public long FrmOthrs { get; set; }
                public long TotRupeeLoan { get; set; }
            }
            public class UnsecrloanJSon
            {
                public long FrmBank { get; set; }
                public long FrmOthrs { get; set; }
                public long TotUnSecrLoan { get; set; }
            }
            public class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }
                public InvestmentsJSon Investments { get; set; }
                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }
                public MiscadjustJSon MiscAdjust { get; set; }
                public long TotFundApply { get; set; }
            }
            /// <summary>
            /// NetBlock is stored independently. No code here derives it from GrossBlock or
            /// Depreciation, so inconsistent values serialize without complaint.
            /// </summary>
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long NetBlock { get; set; }
                public long CapWrkProg { get; set; }
                public long TotFixedAsset { get; set; }
            }
            public class InvestmentsJSon
            {
                public LongterminvJson LongTermInv { get; set; }
                public TradeinvJSon TradeInv { get; set; }
                public long TotInvestments { get; set; }
            }
            /// <summary>
            /// With no JsonProperty name set, the JSON key is the property name as spelled.
            /// Correcting a spelling such as GovOthSecUnQoted would therefore change the emitted
            /// key.
            /// </summary>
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
            /// Holds current liabilities and provisions alongside current assets. NetCurrAsset is a
            /// stored figure, not computed from TotCurrAssetLoanAdv and
            /// TotCurrLiabilitiesProvision.
            /// </summary>
            public class CurrassetloanadvJSon
            {
                public CurrassetJSon CurrAsset { get; set; }
                public LoanadvJSon LoanAdv { get; set; }
                public long TotCurrAssetLoanAdv { get; set; }
                public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }
                public long NetCurrAsset { get; set; }
            }
            public class CurrassetJSon
            {
                public InventoriesJSon Inventories { get; set; }
                public long SndryDebtors { get; set; }
                public CashorbankbalJSon CashOrBankBal { get; set; }
                public long OthCurrAsset { get; set; }
                public long TotCurrAsset { get; set; }
            }
            public class InventoriesJSon
            {
                public long StoresConsumables { get; set; }
                public long RawMatl { get; set; }
                public long StkInProcess { get; set; }
                public long FinOrTradGood { get; set; }
                /// <summary>
                /// TotInventries is emitted under this exact spelling. Renaming the property
                /// renames the key.
                /// </summary>
                public long TotInventries { get; set; }
            }
            public class CashorbankbalJSon
            {
                public long CashinHand { get; set; }
                public long BankBal { get; set; }
                public long TotCashOrBankBal { get; set; }
            }
            public class LoanadvJSon
            {
                public long AdvRecoverable { get; set; }
                public long Deposits { get; set; }
                public long BalWithRevAuth { get; set; }
                public long TotLoanAdv { get; set; }
            }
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
            public class MiscadjustJSon
            {
                public long MiscExpndr { get; set; }
                public long DefTaxAsset { get; set; }
                public long AccumaltedLosses { get; set; }
                public long TotMiscAdjust { get; set; }
            }
            /// <summary>
            /// Written only when the parent's NoBooksOfAccBS is non-null. Once present, all four
            /// amounts appear, including zeros.
            /// </summary>
            public class NobooksofaccbsJSon
            {
                public long TotSundryDbtAmt { get; set; }
                public long TotSundryCrdAmt { get; set; }
                public long TotStkInTradAmt { get; set; }
                public long CashBalAmt { get; set; }
            }
            /// <summary>
            /// CostOfGoodsPrdcd is stored, not derived from OpeningInventory or ClosingStock.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set; }
                public ClosingstockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Despite its name, this object also carries purchases, wages, direct expenses and
            /// factory overheads. TotalFactoryOverheads and TotalDebtsManfctrngAcc are set by the
            /// caller, not summed from the fields above them.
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
            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }
            public class TradingaccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// Dropped when null. An empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// Uses the nested ExciseCustomsVATTradingJson declared below. It has a different
                /// field set from the class used under DutyTaxPay, even though both are written
                /// under the key ExciseCustomsVAT.
                /// </summary>
                public ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// TardingAccTotCred is emitted with this spelling. Renaming the property changes
                /// the output key.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                /// <summary>
                /// DutyTaxPay is not attributed, so a null value follows the global null setting.
                /// Its inner ExciseCustomsVAT object adds CustomDuty, CounterVailDuty and
                /// SplAddDuty to the fields of the trading version.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                /// <summary>
                /// Nested inside TradingaccountJSon. Outside the class it must be referred to as
                /// TradingaccountJSon.ExciseCustomsVATTradingJson, which keeps it apart from the
                /// similarly named duty class.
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
            /// Wraps a single object. With every inner amount left at 0, it still emits a full set
            /// of zero-valued keys.
            /// </summary>
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }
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
            /// Represents one name/amount pair of a list. OperatingRevenueAmt is always written,
            /// even as 0.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }
            /// <summary>
            /// Has the same shape as OtherIncDtlsJSon below but is a separate type. A change to one
            /// leaves the other's JSON untouched.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// All the presumptive-income lists and objects are dropped when null. The counts and
            /// totals are long values and are always written, so an unused section still emits keys
            /// such as TotalNumOfMonths with 0.
            /// </summary>
            public class PARTA_PLJSon
            {
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                 
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Json.NET calls this by name. A zero gross profit omits the key, while any other
                /// value, negative ones included, is written. For example, 0 produces no
                /// GrossProfit key and -500 produces "GrossProfit": -500. A genuine zero result
                /// cannot be distinguished from an unset one.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0) return true;else return false;
                }
                public long Expenditure { get; set; }
                /// <summary>
                /// Follows the same rule as GrossProfit: 0 is left out and any non-zero value is
                /// emitted.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0) return true; else return false;
                }
                /// <summary>
                /// NetIncomeFrmSpecActivity has no conditional method, so it is written even when
                /// 0, unlike GrossProfit and Expenditure next to it.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }
            }
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                /// <summary>
                /// TotCreditsToPL is stored as given. It is not summed from
                /// GrossProfitTrnsfFrmTrdAcc and OthIncome.
                /// </summary>
                public long TotCreditsToPL { get; set; }
            }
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
                /// <summary>
                /// Itemized entries are dropped when the list is null. MiscOthIncome and
                /// TotOthIncome are separate stored values that are always written.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Only BadDebtDtls carries NullValueHandling.Ignore among the nested objects.
            /// EmployeeComp, Insurances, CommissionExpdrDtls and the others follow the global null
            /// setting.
            /// </summary>
            public class DebitstoplJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                public EmployeecompJSon EmployeeComp { get; set; }
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                public CommissionexpdrdtlsJSon CommissionExpdrDtls { get; set; }
                public RoyalitydtlsJSon RoyalityDtls { get; set; }
                public ProfessionalconstdtlsJSon ProfessionalConstDtls { get; set; }
                public long HotelBoardLodge { get; set; }
                public long TravelExp { get; set; }
                public long ForeignTravelExp { get; set; }
                public long ConveyanceExp { get; set; }
                public long TelephoneExp { get; set; }
                public long GuestHouseExp { get; set; }
                public long ClubExp { get; set; }
                public long FestivalCelebExp { get; set; }
                public long Scholarship { get; set; }
                public long Gift { get; set; }
                public long Donation { get; set; }
                public RatestaxespaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// The itemized list is dropped when null. OtherExpenses is an independent amount
                /// and is always written, including 0.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are caller-supplied figures. No subtraction of expenses or
                /// depreciation happens here.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
                /// <summary>
                /// Nested inside DebitstoplJSon and written as an element of OtherExpensesDtls.
                /// Outside the class, its full name is DebitstoplJSon.OtherExpensesDtlsJson.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            public class EmployeecompJSon
            {
                public long SalsWages { get; set; }
                public long Bonus { get; set; }
                public long MedExpReimb { get; set; }
                public long LeaveEncash { get; set; }
                public long LeaveTravelBenft { get; set; }
                public long ContToSuperAnnFund { get; set; }
                public long ContToPF { get; set; }
                public long ContToGratFund { get; set; }
                public long ContToOthFund { get; set; }
                public long OthEmpBenftExpdr { get; set; }
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Dropped when null or empty, independently of AmtPaidToNonRes. For example, an
                /// empty flag with AmtPaidToNonRes = 1000 writes the amount without the flag.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) { return false; }
                    else { return true; }
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// A zero amount omits the key and any non-zero amount is written. The check
                /// ignores the flag, so a filled flag with amount 0 emits only the flag.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0) return true; else return false;
                }
            }
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }
            /// <summary>
            /// CommissionexpdrdtlsJSon, RoyalitydtlsJSon and ProfessionalconstdtlsJSon have
            /// identical fields but are distinct types. Total in each is stored, not computed from
            /// NonResOtherCompany and Others.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Refers to ExciseCustomsVATJson, which is neither of the two nested excise classes
            /// above. Its field set is whatever that type declares.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            public partial class BaddebtdtlsJSon
            {
                /// <summary>
                /// A null list omits the key. BadDebtAmtDtlsTotal below is always written and is
                /// not derived from the list, so two entries with the total left unset still emit
                /// "BadDebtAmtDtlsTotal": 0.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
            }

        }
    }
}
