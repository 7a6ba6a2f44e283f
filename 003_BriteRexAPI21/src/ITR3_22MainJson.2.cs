/*
 * Holds part of the nested data model that Newtonsoft.Json turns into JSON. Each public property
 * becomes a key, and each child object or list becomes a nested JSON object or array. Two Json.NET
 * conventions decide which keys appear. A property marked [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] is dropped when it is null. A public bool ShouldSerializeX() method
 * is called before property X is written, and X is skipped when it returns false. No class here
 * computes or checks a total; every Tot field carries whatever the caller stored.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class HeldunlistedeqshrpryrdtlJSon
            {
                /// <summary>
                /// Json.NET calls this before writing DateOfSubscrPurchase and omits the key when
                /// it returns false. string.IsNullOrEmpty treats both null and "" as absent, so a
                /// value of "" leaves no key at all rather than an empty string in the output.
                /// </summary>
                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Being a long, this can never be null, and 0 is its default. The paired method is
                /// therefore the only thing keeping an unset value out of the JSON.
                /// </summary>
                public long FaceValuePerShare { get; set; }
                /// <summary>
                /// Returns true only for a nonzero value. A face value of 0 is omitted, while 10,
                /// or a negative such as -5, is written.
                /// </summary>
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (FaceValuePerShare != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The same zero rule applies through ShouldSerializeIssuePricePerShare. A price of
                /// exactly 0 therefore cannot be sent as an explicit 0; it simply disappears from
                /// the output.
                /// </summary>
                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (IssuePricePerShare != 0)
                        return true;
                    else
                        return false;
                }
                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (PurchasePricePerShare != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The two ShrTrnf fields are tested independently. A nonzero share count with a
                /// zero sale consideration writes ShrTrnfNumberOfShares alone.
                /// </summary>
                public long ShrTrnfNumberOfShares { get; set; }
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (ShrTrnfNumberOfShares != 0)
                        return true;
                    else
                        return false;
                }
                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (ShrTrnfSaleConsideration != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// These two closing-balance fields have no ShouldSerialize method, so unlike the
                /// fields above they are written even when they are 0.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }
                public long ClsngBalCostOfAcquisition { get; set; }
            }
            /// <summary>
            /// Both members are dropped when null. An instance with neither set therefore
            /// serializes as an empty object {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }
            }
            public class AuditinfoJSon
            {
                /// <summary>
                /// LiableSec44AAflg and IncDclrdUs have neither a ShouldSerialize method nor a null
                /// attribute, so they are always emitted. A null value is then handled by the
                /// serializer's own settings.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                /// <summary>
                /// Held as a string, not a number. The method below drops it only when it is null
                /// or "", so any other text, including "0", is written.
                /// </summary>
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
                /// Like LiableSec44AAflg, this flag has no rule attached and is written on every
                /// serialization.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A string, not a date type, so the serializer writes the text exactly as set. Any
                /// date format is decided by whoever fills it in.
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
                /// The auditor and firm fields from here to AuditDate are each optional on their
                /// own. Each is checked separately, so any mix of them can appear.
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
                /// This flag has no rule attached and is always written, unlike AccountAuditFlag
                /// just below.
                /// </summary>
                public string LiableSec92Eflg { get; set; }
                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped only when the object itself is null. An instance whose DateOfAudit is
                /// null is still written as an object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }

                /// <summary>
                /// NullValueHandling.Ignore drops a null list only. An empty list is not null, so
                /// it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }


            }

            /// <summary>
            /// Its only member has no ShouldSerialize method, so DateOfAudit is written even when
            /// null whenever this object is present.
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
            }

            /// <summary>
            /// Each element of AuditReportDetails. AuditReportAct, AuditedSection and
            /// OthAuditDtlsOthThanITAct are always written. The other three members are dropped
            /// when null or empty.
            /// </summary>
            public class AuditReportDetailsJSon
            {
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
                public string OthAuditDtlsOthThanITAct { get; set; }
                /// <summary>
                /// DateOfAudit is optional here. In AuditDetails92EJSon and AuditdetailJSon it has
                /// no method and is always written.
                /// </summary>
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Each element of AuditDetails. Only OthAuditDtls is dropped when null or empty;
            /// AuditedSection, AuditFlag and DateOfAudit are always written.
            /// </summary>
            public class AuditdetailJSon
            {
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
            /// <summary>
            /// The NatOfBus property that holds this object is dropped when null. This list inside
            /// it has no null attribute, so a null list is left to the serializer settings.
            /// </summary>
            public class NatofbusJSon
            {
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }
            /// <summary>
            /// Each element of NatureOfBusiness. Code is always written, while TradeName1 and
            /// Description are left out when null or empty.
            /// </summary>
            public class NatureofbusinessJSon
            {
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
            /// <summary>
            /// FundSrc and FundApply carry no null attribute, so they are written even when null.
            /// Only NoBooksOfAccBS is dropped when null.
            /// </summary>
            public class PARTA_BSJSon
            {
                public FundsrcJSon FundSrc { get; set; }
                public FundapplyJSon FundApply { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }
            /// <summary>
            /// TotFundSrc is a stored value. Nothing here adds PropFund.TotPropFund,
            /// LoanFunds.TotLoanFund and DeferredTax, so any agreement between the total and its
            /// parts rests with the code that fills them.
            /// </summary>
            public class FundsrcJSon
            {
                public PropfundJSon PropFund { get; set; }
                public LoanfundsJSon LoanFunds { get; set; }
                /// <summary>
                /// None of the balance-sheet classes from here down define ShouldSerialize methods.
                /// Every long amount in them is written, including 0.
                /// </summary>
                public long DeferredTax { get; set; }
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
            public class LoanfundsJSon
            {
                public SecrloanJSon SecrLoan { get; set; }
                public UnsecrloanJSon UnsecrLoan { get; set; }
                public long TotLoanFund { get; set; }
            }
            /// <summary>
            /// SecrloanJSon nests its bank and other amounts one level down, inside RupeeLoan.
            /// UnsecrloanJSon holds FrmBank and FrmOthrs directly. The same key names therefore sit
            /// at different depths in the JSON.
            /// </summary>
            public class SecrloanJSon
            {
                public long ForeignCurrLoan { get; set; }
                public RupeeloanJSon RupeeLoan { get; set; }
                public long TotSecrLoan { get; set; }
            }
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
            /// <summary>
            /// The application side of the balance sheet. TotFundApply, like TotFundSrc, is stored
            /// as set and is not summed from the four child objects.
            /// </summary>
            public class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }
                public InvestmentsJSon Investments { get; set; }
                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }
                public MiscadjustJSon MiscAdjust { get; set; }
                public long TotFundApply { get; set; }
            }
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                /// <summary>
                /// NetBlock is a plain property. It is not derived from GrossBlock and Depreciation
                /// here, so a mismatch would be written as given.
                /// </summary>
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
            /// This class holds both the current-asset side and CurrLiabilitiesProv. NetCurrAsset
            /// sits alongside them as its own stored value rather than a computed difference.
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
                /// With no name given in an attribute, Json.NET writes the property name as the
                /// key. TotInventries is emitted as "TotInventries", and renaming it would change
                /// the output.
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
            /// Four flat amounts with no rules attached. The PARTA_BSJSon property holding this
            /// object is what drops it when null.
            /// </summary>
            public class NobooksofaccbsJSon
            {
                public long TotSundryDbtAmt { get; set; }
                public long TotSundryCrdAmt { get; set; }
                public long TotStkInTradAmt { get; set; }
                public long CashBalAmt { get; set; }
            }

            /// <summary>
            /// The manufacturing-account classes have no ShouldSerialize methods, so zero amounts
            /// are written. CostOfGoodsPrdcd is stored, not computed from the two children.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set; }
                public ClosingstockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Holds more than opening stock. Purchases, wages, direct expenses and factory
            /// overheads are here too. OpngInvntryTotal, TotalFactoryOverheads and
            /// TotalDebtsManfctrngAcc are each stored values.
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
                /// A null list is dropped, while an empty list is written as [].
                /// OperatingRevenueTotal is a separate stored amount, not a sum of these entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// Declared inside TradingaccountJSon, so outside code must name it
                /// TradingaccountJSon.ExciseCustomsVATTradingJson. Nesting the C# type does not
                /// change the JSON; only the ExciseCustomsVAT property below places it.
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

                /// <summary>
                /// The key "ExciseCustomsVAT" also appears under DutyTaxPayJson with a different
                /// type. That type adds CustomDuty, CounterVailDuty and SplAddDuty, so the two
                /// objects have different shapes.
                /// </summary>
                public ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                /// <summary>
                /// This list holds OtherincdtlJSon, while OthincomeJSon.OtherIncDtls holds
                /// OtherIncDtlsJSon. Both types have NatureOfIncome and Amount, but they are
                /// distinct C# types and cannot be assigned to each other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                /// <summary>
                /// No null attribute here, so a null DutyTaxPay is left to the serializer settings
                /// instead of being dropped like the lists in this class.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
            }

            public class DutyTaxPayJson
            {
                /// <summary>
                /// Nested the same way as ExciseCustomsVATTradingJson. It is referred to as
                /// DutyTaxPayJson.ExciseCustomsVATDutyTaxPayJson and appears in JSON under
                /// DutyTaxPay.ExciseCustomsVAT.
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
                public ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// One entry of OtherOperatingRevenueDtls. Both members are always written once the
            /// entry exists.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// The presumptive-income lists and objects below are each dropped when null.
            /// CreditsToPL, DebitsToPL, TaxProvAppr and NoBooksOfAccPL carry no attribute and are
            /// not dropped by this class.
            /// </summary>
            public class PARTA_PLJSon
            {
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
                /// These three amounts have no ShouldSerialize method and are written even as 0,
                /// unlike GrossProfit and Expenditure below.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }

                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Returns false only for 0. A gross profit of exactly 0 is omitted, while negative
                /// values are written, so an unset value and a true zero produce the same output.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0)
                        return true;
                    else
                        return false;
                }

                public long Expenditure { get; set; }

                /// <summary>
                /// Same rule as GrossProfit: an Expenditure of 0 leaves no key, and any other
                /// value, including a negative one, is written.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Written even when 0. It is not derived from GrossProfit minus Expenditure here,
                /// so all three values come from the caller.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }
            }
            /// <summary>
            /// TotCreditsToPL is a stored value. It is not summed from GrossProfitTrnsfFrmTrdAcc
            /// and OthIncome.TotOthIncome here.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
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
                /// A null list is dropped. MiscOthIncome and TotOthIncome are separate stored
                /// amounts, not totals of this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            /// <summary>
            /// The element type for OthincomeJSon.OtherIncDtls. It is a separate type from
            /// OtherincdtlJSon used by the trading account, although the JSON shape is the same.
            /// </summary>
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            public partial class DebitstoplJSon
            {
                /// <summary>
                /// In this part of DebitstoplJSon, every member is written on each serialization
                /// except OtherExpensesDtls and BadDebtDtls, which are dropped when null.
                /// </summary>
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
                /// The detail list and the OtherExpenses amount below are independent. Nothing ties
                /// OtherExpenses to the sum of the list's entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// A stored value like the other totals. It is not computed here from the debit
                /// amounts above.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
            }
        }
    }
}
