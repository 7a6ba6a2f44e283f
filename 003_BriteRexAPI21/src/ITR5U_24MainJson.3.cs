/*
 * Holds a tree of nested data classes that Newtonsoft.Json writes to and reads from one nested
 * JSON document. Under the default contract resolver, each class maps to one JSON object and each
 * property to one key. Values are plain auto-properties: amounts are whole numbers in long, labels
 * and codes are strings, repeated rows are List properties, and nested objects are properties
 * typed by the inner classes. Nothing here computes or checks a value, so every total must be set
 * by the caller to agree with its parts. Output shape is tuned only by NullValueHandling.Ignore
 * attributes and by ShouldSerialize methods that drop empty strings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    #region ITR5U_24Main
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_BSJson
                {
                    public partial class FundApplyJson
                    {
                        public partial class CurrAssetLoanAdvJson
                        {
                            public partial class CurrLiabilitiesProvJson
                            {
                                /// <summary>
                                /// Declared without partial, unlike most of its neighbours, so all
                                /// of its members must live in this one declaration. TotProvisions
                                /// is stored, not summed: with ITProvision 100,
                                /// ELSuperAnnGratProvision 50 and OthProvision 25, it still
                                /// serializes as 0 until a caller assigns 175.
                                /// </summary>
                                public class ProvisionsJson
                                {
                                    /// <summary>
                                    /// Each long starts at 0 on a new instance, and a missing key
                                    /// on reading leaves it at 0. A JSON null cannot be read into
                                    /// these non-nullable longs by Newtonsoft.
                                    /// </summary>
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }
                                /// <summary>
                                /// Also non-partial. Its nested SundryCreditorDtlsJson is partial
                                /// and is reached through the SundryCreditorDtls property below.
                                /// </summary>
                                public class CurrLiabilitiesJson
                                {
                                    public partial class SundryCreditorDtlsJson
                                    {
                                        /// <summary>
                                        /// Renaming any property here changes the JSON key it reads
                                        /// and writes under the default contract resolver. Names
                                        /// must therefore keep matching the key spelling of the
                                        /// documents exchanged, exactly as spelled now.
                                        /// </summary>
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                    /// <summary>
                                    /// A reference-typed property with no attribute. If it is left
                                    /// null, Newtonsoft's default settings write it as a JSON null
                                    /// rather than leaving the key out, unlike the properties
                                    /// marked with NullValueHandling.Ignore.
                                    /// </summary>
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    /// <summary>
                                    /// Holds whatever the caller assigns and is not kept in step
                                    /// with SundryCreditorDtls or the five amounts above.
                                    /// </summary>
                                    public long TotCurrLiabilities { get; set; }
                                }
                                /// <summary>
                                /// CurrLiabilities, Provisions and TotCurrLiabilitiesProvision are
                                /// three independent properties. A caller that changes either inner
                                /// total must update TotCurrLiabilitiesProvision itself.
                                /// </summary>
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public ProvisionsJson Provisions { get; set; }
                                public long TotCurrLiabilitiesProvision { get; set; }
                            }
                            public partial class LoanAdvJson
                            {
                                public partial class LoanAdvIncludedJson
                                {
                                    /// <summary>
                                    /// These two amounts are separate entries; nothing checks them
                                    /// against TotLoanAdv.
                                    /// </summary>
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                /// <summary>
                                /// Independent of AdvRecoverable, Deposits and BalWithRevAuth:
                                /// values of 10, 20 and 30 still leave it 0 unless a caller stores
                                /// 60.
                                /// </summary>
                                public long TotLoanAdv { get; set; }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                            }
                            public partial class CurrAssetJson
                            {
                                public partial class CashOrBankBalJson
                                {
                                    /// <summary>
                                    /// No long in this tree carries an ignore attribute, so a zero
                                    /// amount is still written out as 0 rather than omitted.
                                    /// </summary>
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }
                                }
                                public partial class SundryDebtorDtlsJson
                                {
                                    /// <summary>
                                    /// Has the same member names as SundryCreditorDtlsJson but is a
                                    /// distinct type. A debtor block cannot be assigned where a
                                    /// creditor block is expected without copying it field by
                                    /// field.
                                    /// </summary>
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                public partial class InventoriesJson
                                {
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                    /// <summary>
                                    /// Not computed from the seven inventory amounts above it.
                                    /// </summary>
                                    public long TotInventries { get; set; }
                                }
                                /// <summary>
                                /// When reading, a missing key leaves the matching property null.
                                /// Code that reads Inventories, SundryDebtorDtls or CashOrBankBal
                                /// must therefore expect null.
                                /// </summary>
                                public InventoriesJson Inventories { get; set; }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }
                            }
                        }
                        public partial class InvestmentsJson
                        {
                            public partial class ShortTermInvJson
                            {
                                public partial class EquityInstrumentsJson
                                {
                                    /// <summary>
                                    /// Matches LongTermInvJson.EquityInstrumentsJson member for
                                    /// member, but the compiler treats the two nested types as
                                    /// unrelated. Values must be copied, not reassigned, between
                                    /// the two.
                                    /// </summary>
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    /// <summary>
                                    /// Stored as given: ListedEquities 5 and UnListedEquities 7
                                    /// leave Total at 0 until a caller sets 12.
                                    /// </summary>
                                    public long Total { get; set; }
                                }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                /// <summary>
                                /// Holds whatever the caller assigns and is not derived from
                                /// EquityInstruments.Total or the other holdings. A null
                                /// EquityInstruments is written as JSON null under default
                                /// settings.
                                /// </summary>
                                public long TotShortTermInv { get; set; }
                            }
                            public partial class LongTermInvJson
                            {
                                public partial class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                /// <summary>
                                /// Exists only on this side; ShortTermInvJson has no matching key.
                                /// Reading matches keys by name, so its position among the members
                                /// does not matter for input.
                                /// </summary>
                                public long InvInProperty { get; set; }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                            }
                            /// <summary>
                            /// Either of these may be null. TotInvestments is a stored figure and
                            /// is not summed from their totals.
                            /// </summary>
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }
                        }
                        //FixedAsset
                        public partial class FixedAssetJson
                        {
                            /// <summary>
                            /// NetBlock is not computed from GrossBlock minus Depreciation: with
                            /// 1000 and 200 it stays 0 until a caller stores 800. TotFixedAsset is
                            /// likewise not summed.
                            /// </summary>
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }
                        }
                    }
                }
                // Manufacturing Account
                public partial class ManufacturingAccountJson
                {
                    public partial class OpeningInventoryJson
                    {
                        /// <summary>
                        /// Every subtotal in this class is a stored value that the caller must keep
                        /// consistent, including OpngInvntryTotal, TotalFactoryOverheads and
                        /// TotalDebtsManfctrngAcc.
                        /// </summary>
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
                    public partial class ClosingStockJson
                    {
                        /// <summary>
                        /// Not derived from the two closing stock amounts.
                        /// </summary>
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        public long ClsngStckTotal { get; set; }
                    }
                    /// <summary>
                    /// CostOfGoodsPrdcd is a stored figure; nothing here combines OpeningInventory
                    /// and ClosingStock to produce it.
                    /// </summary>
                    public OpeningInventoryJson OpeningInventory { get; set; }
                    public ClosingStockJson ClosingStock { get; set; }
                    public long CostOfGoodsPrdcd { get; set; }
                }
                // Trading Account
                public partial class TradingAccountJson
                {
                    public partial class OtherOperatingRevenueDtlsJson
                    {
                        /// <summary>
                        /// One row of a repeated list. OperatingRevenueName has no ShouldSerialize
                        /// guard, so a null name is written as JSON null under default settings.
                        /// </summary>
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                    public partial class ExciseCustomsVATReceiveJson
                    {
                        /// <summary>
                        /// Shares the JSON key ExciseCustomsVAT with ExciseCustomsVATPayableJson
                        /// but lacks CustomDuty, CounterVailDuty and SplAddDuty. The same key
                        /// therefore carries two different object shapes depending on where it
                        /// sits.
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
                    public partial class OtherDirectExpensesJson
                    {
                        /// <summary>
                        /// Row type for OtherDirectExpenses. Nothing checks that the amounts of all
                        /// rows add up to DirectExpensesTotal.
                        /// </summary>
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    
                    public partial class ExciseCustomsVATPayableJson
                    {
                        /// <summary>
                        /// Reached only through DutyTaxPayJson.ExciseCustomsVAT. It adds three
                        /// duties in front of the set shared with ExciseCustomsVATReceiveJson.
                        /// </summary>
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
                    public partial class DutyTaxPayJson
                    {
                        /// <summary>
                        /// The only member of DutyTaxPayJson. A null DutyTaxPay writes null, while
                        /// a DutyTaxPay whose ExciseCustomsVAT is null writes an object containing
                        /// a null.
                        /// </summary>
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore drops the key only when the list is null. An empty
                    /// list is still written as [], and a list with two rows as an array of two
                    /// objects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    /// <summary>
                    /// This and the other totals in the class are stored amounts. Setting
                    /// SaleOfGoods to 300 and SaleOfServices to 200 does not fill
                    /// SalesGrossReceiptsTotal with 500.
                    /// </summary>
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// Uses the receivable-side type, while DutyTaxPay further down nests the
                    /// payable-side type under the same key name.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Same rule as OtherOperatingRevenueDtls: a null list leaves the key out, and
                    /// an empty one writes an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    public long DirectExpensesTotal { get; set; }
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    /// <summary>
                    /// Nothing here ties this to ManufacturingAccountJson.CostOfGoodsPrdcd, so a
                    /// caller has to copy that value across.
                    /// </summary>
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    /// <summary>
                    /// Stored as given, not worked out from the revenue and expense fields of this
                    /// class.
                    /// </summary>
                    public long GrossProfitFrmBusProf { get; set; }
                    public long IntradayTradingTurnOver { get; set; }
                    public long IntradayTradingIncome { get; set; }
                }
                // Profit and Loss Account
                public partial class PARTA_PLJson
                {
                    public partial class NoBooksOfAccPLJson
                    {
                        /// <summary>
                        /// The plain fields and the Prf-suffixed fields are two parallel sets of
                        /// stored amounts. TotBusinessProfession is not summed from NetProfit and
                        /// NetProfitPrf.
                        /// </summary>
                        public long GrossReceipt { get; set; }
                        public long GrsRcptAccPayeeOrBankMode { get; set; }
                        public long GrsRcptOtherMode { get; set; }
                        public long GrossProfit { get; set; }
                        public long Expenses { get; set; }
                        public long NetProfit { get; set; }
                        public long GrossReceiptPrf { get; set; }
                        public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                        public long GrsRcptOtherModePrf { get; set; }
                        public long GrossProfitPrf { get; set; }
                        public long ExpensesPrf { get; set; }
                        public long NetProfitPrf { get; set; }
                        public long TotBusinessProfession { get; set; }
                    }
                    public partial class GoodsDtlsUs44AEJson
                    {
                        /// <summary>
                        /// RegNumberGoodsCarriage and OwnedLeasedHiredFlag have no ShouldSerialize
                        /// guard, so they are written even when empty, and as JSON null when null
                        /// under default settings.
                        /// </summary>
                        public string RegNumberGoodsCarriage { get; set; }
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        /// <summary>
                        /// Stored per row. Nothing sums the rows into TotalPrsumptvIncUs44EGoods or
                        /// the other totals on PARTA_PLJson.
                        /// </summary>
                        public long PresumptiveIncome { get; set; }
                    }

                    public partial class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Newtonsoft calls a public bool method named ShouldSerialize plus a
                        /// property name before writing that property. Returning false here drops
                        /// the Description key, so null and "" are both left out while " " is still
                        /// written. The method has no effect when reading.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }
                    public partial class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        /// <summary>
                        /// Same convention for NameOfBusiness. In this class the name and the
                        /// description can each vanish from output independently.
                        /// </summary>
                        public bool ShouldSerializeNameOfBusiness()
                        {
                            if (string.IsNullOrEmpty(NameOfBusiness))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// CodeADA has no guard of its own, so it is written even when null under
                        /// default settings.
                        /// </summary>
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    public partial class NatOfBus44ADJSon
                    {
                        /// <summary>
                        /// Unlike NatOfBus44ADAJSon, NameOfBusiness here has no ShouldSerialize
                        /// method, so an empty name is still written. Only Description is dropped
                        /// when null or empty.
                        /// </summary>
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }

                        /// <summary>
                        /// With Description "" the key disappears; with "x" it stays.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    public partial class PersumptiveInc44ADAJson
                    {
                        /// <summary>
                        /// Holds the receipts split as separate amounts. Nothing checks that
                        /// GrsTrnOverBank44ADA, GrsTotalTrnOverInCash44ADA and
                        /// GrsTrnOverAnyOthMode44ADA add up to GrsReceipt.
                        /// </summary>
                        public long GrsReceipt { get; set; }
                        public long GrsTrnOverBank44ADA { get; set; }
                        public long GrsTotalTrnOverInCash44ADA { get; set; }
                        public long GrsTrnOverAnyOthMode44ADA { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }
                    public partial class PersumptiveInc44ADJson
                    {
                        /// <summary>
                        /// PersumptiveInc44AD6Per, PersumptiveInc44AD8Per and TotPersumptiveInc44AD
                        /// are stored as given. No multiplication happens here, so any figure a
                        /// caller derives must already be a whole long.
                        /// </summary>
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTotalTrnOverInCash { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }
                    public partial class DebitsToPLJson
                    {
                        public partial class DebitPlAcntJson
                        {
                            public partial class InterestExpdrtDtlsJson
                            {
                                /// <summary>
                                /// Four amounts plus InterestExpdr, which is not summed from them.
                                /// </summary>
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long ResPartners { get; set; }
                                public long ResOthers { get; set; }
                                public long InterestExpdr { get; set; }
                            }
                            public partial class BadDebtDtlsJson
                            {
                                public partial class BadDebtAmtDtlsJSon
                                {
                                    /// <summary>
                                    /// Each row writes PAN and Aadhaar only when non-empty. A row
                                    /// can therefore reach the output with just Amount, with one
                                    /// identifier or with both; nothing requires at least one.
                                    /// </summary>
                                    public string PAN { get; set; }
                                    public bool ShouldSerializePAN()
                                    {
                                        if (string.IsNullOrEmpty(PAN))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string Aadhaar { get; set; }
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (string.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// Both lists here are dropped from output when null. Their totals
                                /// below are stored and not summed: rows with amounts 40 and 60
                                /// leave BadDebtAmtDtlsTotal at 0 until 100 is assigned.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                /// <summary>
                                /// BadDebt is stored as given and is not computed from the two list
                                /// totals and OthersAmtLt1Lakh.
                                /// </summary>
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }
                            }
                            /// <summary>
                            /// Nested classes such as EmployeeCompJson are declared among these
                            /// properties, but that placement has no effect on the JSON. Only the
                            /// properties that use them, like EmployeeComp, appear as keys.
                            /// </summary>
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            public partial class EmployeeCompJson
                            {
                                /// <summary>
                                /// Two separate amounts, with no total field in this class.
                                /// </summary>
                                public long Salaries { get; set; }
                                public long EmployerCont { get; set; }
                            }
                            public partial class InsurancesJson
                            {
                                public long MedicalInsurance { get; set; }
                                public long LifeInsurance { get; set; }
                                public long OthInsurance { get; set; }
                            }
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            public partial class CommissionExpdrDtlsJson
                            {
                                /// <summary>
                                /// CommissionExpdrDtlsJson, RoyalityDtlsJson and
                                /// ProfessionalConstDtlsJson have identical members but are three
                                /// distinct types, so one cannot stand in for another.
                                /// </summary>
                                public long PersonResident { get; set; }
                                public long PersonNonResident { get; set; }
                            }
                            public partial class RoyalityDtlsJson
                            {
                                public long PersonResident { get; set; }
                                public long PersonNonResident { get; set; }
                            }
                            public partial class ProfessionalConstDtlsJson
                            {
                                public long PersonResident { get; set; }
                                public long PersonNonResident { get; set; }
                            }
                            /// <summary>
                            /// These three detail objects have no ignore attribute, so a null one
                            /// is written as JSON null under default settings. BadDebtDtls and
                            /// InterestExpdrtDtls below behave differently.
                            /// </summary>
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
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
                            public partial class RatesTaxesPaysJson
                            {
                                /// <summary>
                                /// Seven stored amounts, with no total property in this class.
                                /// </summary>
                                public long RatesTaxes { get; set; }
                                public long Transporting { get; set; }
                                public long CommiBrokerage { get; set; }
                                public long DiscAllowed { get; set; }
                                public long ExciseDuty { get; set; }
                                public long ServiceTax { get; set; }
                                public long VAT { get; set; }
                            }
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }
                            public partial class OtherExpensesDtlsJson
                            {
                                /// <summary>
                                /// Row type for OtherExpensesDtls. The separate OtherExpenses
                                /// amount is not summed from OtherAmount across rows.
                                /// </summary>
                                public string NatureOfExpense { get; set; }
                                public long OtherAmount { get; set; }
                            }
                            /// <summary>
                            /// A null list is dropped, while an empty one still writes [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            public long OtherExpenses { get; set; }
                            /// <summary>
                            /// BadDebtDtls and InterestExpdrtDtls are single objects, not lists,
                            /// yet they also carry NullValueHandling.Ignore. Leaving either null
                            /// removes its key entirely instead of writing null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// PBIDTA and PBT are stored figures. Nothing in this class derives
                            /// them from the expense lines or DepreciationAmort.
                            /// </summary>
                            public long PBIDTA { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }
                        }
                        public partial class TaxProvApprJson
                        {
                            public partial class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                            /// <summary>
                            /// ProfitAfterTax, AmtAvlAppr and PartnerAccBalTrf are stored as given.
                            /// For example, PBT 1000 with ProvForCurrTax 300 does not set
                            /// ProfitAfterTax to 700, and PBT sits in a different class.
                            /// </summary>
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }

                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            public AppropriationsJson Appropriations { get; set; }
                            public long PartnerAccBalTrf { get; set; }
                            
                        }
                        /// <summary>
                        /// Neither has an ignore attribute, so either one left null is written as
                        /// JSON null under default settings.
                        /// </summary>
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }
                    }
                    /// <summary>
                    /// No ignore attribute, so a null CreditsToPL or DebitsToPL is written as null
                    /// under default settings.
                    /// </summary>
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// Each of the three business-nature lists and GoodsDtlsUs44AE is dropped when
                    /// null. Within each row, ShouldSerialize methods then decide which string keys
                    /// are written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    /// <summary>
                    /// This and the three totals after it are stored independently of the
                    /// GoodsDtlsUs44AE rows. Nothing sums HoldingPeriod or PresumptiveIncome across
                    /// rows.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    /// <summary>
                    /// No ignore attribute, so it is always present in output under default
                    /// settings: null if unset, or an object of zero amounts if created empty.
                    /// </summary>
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    /// <summary>
                    /// Stored, not computed as GrossProfit minus Expenditure: with 500 and 200 it
                    /// stays 0 until a caller assigns 300.
                    /// </summary>
                    public long NetIncomeFrmSpecActivity { get; set; }

                }
            }
        }
    }
    #endregion
}
