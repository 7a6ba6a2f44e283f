/*
 * Defines part of the object graph that Newtonsoft.Json reads and writes for one JSON document:
 * balance-sheet asset sections, manufacturing and trading accounts, and profit-and-loss credits
 * and debits. Each section is a nested class of plain get/set properties. Money and counts are
 * long, text and codes are string, and repeating rows are List<T> of small nested row classes.
 * Most reference-typed members carry NullValueHandling.Ignore, so an unset section or list is left
 * out of the output, and an explicit JSON null leaves the property untouched on reading. The only
 * logic is a few ShouldSerialize methods that drop empty strings or a zero PinCode from the
 * output.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_BSIndASJSon
            {
                public partial class AssetsIAS
                {
                    public partial class NonCurrAssetsIAS
                    {
                        public partial class PropertyPlantEquipIAS
                        {
                            public partial class FinancialAssetsIAS
                            {
                                public partial class InvestmentsIAS
                                {
                                    /// <summary>
                                    /// A plain stored figure with no check against any itemised
                                    /// amounts. Being a non-nullable long, it can never be null, so
                                    /// the null-handling attributes used elsewhere never drop it.
                                    /// </summary>
                                    public long TotalNonCurrentInvst { get; set; }
                                    /// <summary>
                                    /// Row shape for an itemised other investment: a free-text
                                    /// description paired with a whole-number amount, the same
                                    /// two-field pattern the other Others* row classes below
                                    /// repeat.
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }
                                /// <summary>
                                /// Non-current trade receivables.
                                /// CurrentAssetsIAS.FinancialAssetsIAS has a TradeReceivablesIAS
                                /// with identical members, but it is a distinct type, so the two
                                /// can't be interchanged and an edit to one does not carry over to
                                /// the other. TotalTradeReceivbls is stored as supplied; nothing in
                                /// the class adds up SecuredConsGoods, UnSecuredConsGoods and
                                /// Doubtful.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    public long TotalTradeReceivbls { get; set; }
                                }
                                /// <summary>
                                /// Non-current loans. OthersTotal and TotalLoans are plain stored
                                /// values: the class neither sums the OtherLoans rows nor the named
                                /// loan figures, so any total the output needs has to be assigned
                                /// by the caller. CurrentAssetsIAS declares its own, separate
                                /// LoansIAS.
                                /// </summary>
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }
                                    /// <summary>
                                    /// With NullValueHandling.Ignore, a null list writes no
                                    /// OtherLoans key at all, whereas an empty list writes an empty
                                    /// JSON array. On reading, a JSON null is skipped, leaving a
                                    /// freshly created object's list null.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    /// <summary>
                                    /// One itemised loan row, a description plus an amount.
                                    /// </summary>
                                    public class OtherLoansIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    /// <summary>
                                    /// Expected to match the OtherLoans rows, for example rows of
                                    /// 500 and 250 alongside an OthersTotal of 750, but no code
                                    /// here enforces that.
                                    /// </summary>
                                    public long OthersTotal { get; set; }
                                    public long TotalLoans { get; set; }
                                    public long LoansBPPurpose { get; set; }
                                    public long LoansNotBPPurpose { get; set; }
                                    public long LoansToShrHolders { get; set; }
                                }
                                /// <summary>
                                /// Non-current other financial assets as four stored figures;
                                /// TotalOthFinancialAsst is not derived from BankDeposits and
                                /// OtherDeposits.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }
                                }
                                /// <summary>
                                /// Follows the LoansIAS layout: fixed figures, an optional list of
                                /// description/amount rows, then OthersTotal and TotalNonCurrAsst,
                                /// which the class never recomputes from the rows.
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }
                                    /// <summary>
                                    /// Omitted from the JSON when null, so a document with no
                                    /// itemised rows carries no OtherNonCurrAsst key.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }
                                    public class OtherNonCurrAsstIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrAsst { get; set; }
                                    public long NonCurrAsstDueShrHldr { get; set; }
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Current-asset section, nested directly in AssetsIAS beside NonCurrAssetsIAS
                    /// rather than inside it. Its nested types, such as FinancialAssetsIAS and
                    /// LoansIAS, are therefore separate from the same-named non-current ones.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// The full nesting path pins this property to
                        /// CurrentAssetsIAS.InventoriesIAS. Because nulls are ignored, an object
                        /// with no inventory data writes no Inventories key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS Inventories { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS FinancialAssets { get; set; }
                        /// <summary>
                        /// Seven stored component figures plus TotalInventories, which the class
                        /// does not derive; components of 100, 200 and 300 with the rest at 0 would
                        /// call for a TotalInventories of 600 set by the caller.
                        /// </summary>
                        public class InventoriesIAS
                        {
                            public long RawMaterials { get; set; }
                            public long WorkInProgress { get; set; }
                            public long FinishedGoods { get; set; }
                            public long StockInTrade { get; set; }
                            public long StoresSpares { get; set; }
                            public long LooseTools { get; set; }
                            public long Others { get; set; }
                            public long TotalInventories { get; set; }
                        }
                        /// <summary>
                        /// Current financial assets, mixing optional sub-objects with plain long
                        /// figures. OtherCurrentAssets is a property of this class, so its JSON
                        /// object appears inside the FinancialAssets object.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS Investments { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS TradeReceivables { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS CashEquivalents { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS Loans { get; set; }
                            /// <summary>
                            /// A single long here, unlike the non-current side where other
                            /// financial assets have their own class; an absent key reads as 0.
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }
                            /// <summary>
                            /// Stored, not computed from Investments, TradeReceivables,
                            /// CashEquivalents, Loans or OtherFinancialAsst.
                            /// </summary>
                            public long TotalFinancialAsst { get; set; }
                            public long CurrentTaxAsst { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR6_22MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                            /// <summary>
                            /// Current investments. It stores two totals, Total and
                            /// TotalCurrentInvst. Neither is computed from the investment lines, so
                            /// each holds exactly what the caller assigns.
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                public long ListedEquities { get; set; }
                                public long UnListedEquities { get; set; }
                                public long Total { get; set; }
                                public long InvstPrfShares { get; set; }
                                public long InvstGovtTrust { get; set; }
                                public long InvstInDebenture { get; set; }
                                public long InvstInMutualFunds { get; set; }
                                public long InvstInPartnershpFirm { get; set; }
                                public long OtherInvestment { get; set; }
                                public long TotalCurrentInvst { get; set; }
                            }
                            /// <summary>
                            /// Current trade receivables. It has the same members as the
                            /// non-current TradeReceivablesIAS but is a separate type, and its
                            /// TotalTradeReceivbls is likewise stored, not summed.
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                public long SecuredConsGoods { get; set; }
                                public long UnSecuredConsGoods { get; set; }
                                public long Doubtful { get; set; }
                                public long TotalTradeReceivbls { get; set; }
                            }
                            /// <summary>
                            /// Cash and cash equivalents: three fixed balances, an optional list of
                            /// other cash rows, then OthersTotal and TotalCashEquivalents, both
                            /// stored as given, plus BankBalanceOther as one more independent
                            /// figure.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                public long BalancesWithBanks { get; set; }
                                public long ChequeDraftsInHand { get; set; }
                                public long CashOnHand { get; set; }
                                /// <summary>
                                /// Dropped from the output when null; an empty list still writes an
                                /// empty array.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { get; set; }
                                public class OtherCashDtlsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalCashEquivalents { get; set; }
                                public long BankBalanceOther { get; set; }
                            }
                            /// <summary>
                            /// Current loans, member for member the same as the non-current
                            /// LoansIAS but a separate type; the totals are again stored rather
                            /// than summed.
                            /// </summary>
                            public class LoansIAS
                            {
                                public long SecurityDepsts { get; set; }
                                public long LoansRltdParties { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { get; set; }
                                public class OtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalLoans { get; set; }
                                public long LoansBPPurpose { get; set; }
                                public long LoansNotBPPurpose { get; set; }
                                public long LoansToShrHolders { get; set; }
                            }
                            /// <summary>
                            /// Other current assets: AdvancOthCapital, an optional row list,
                            /// OthersTotal and TotalOthCurrentAsst, all stored without arithmetic.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                public long AdvancOthCapital { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }
                                public class OthersCurrentAsstsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrentAsst { get; set; }
                                /// <summary>
                                /// The grand total for current assets lives inside this sub-object.
                                /// If FinancialAssets.OtherCurrentAssets is null, the whole object
                                /// is ignored on write and this figure vanishes from the output
                                /// with it.
                                /// </summary>
                                public long TotalCurrAsst { get; set; }
                            }
                        }
                    }
                }

            }
            /// <summary>
            /// Manufacturing account: an opening side, a closing side and CostOfGoodsPrdcd, which
            /// is stored rather than computed. Neither sub-object property has a JsonProperty
            /// attribute, so when left null it follows the serializer settings' null handling
            /// instead of being dropped by an attribute.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public ITR6_22MainJson.ITRJSon.OpeningInventoryJSon OpeningInventory { get; set; }
                public ITR6_22MainJson.ITRJSon.ClosingStockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Holds opening stock together with purchases, wages and factory cost lines, all as
            /// plain stored figures. OpngInvntryTotal, TotalFactoryOverheads and
            /// TotalDebtsManfctrngAcc are not derived from the lines around them.
            /// </summary>
            public class OpeningInventoryJSon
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
            /// ClsngStckTotal is stored independently of the raw-material and work-in-progress
            /// figures.
            /// </summary>
            public class ClosingStockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Trading account: revenue lines, an optional ExciseCustomsVAT block, finished-goods
            /// stock, direct costs and gross-profit figures, all stored values with no arithmetic
            /// between them.
            /// </summary>
            public class TradingAccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// Optional revenue rows. OperatingRevenueTotal below is not summed from them, and
                /// a null list writes no key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// Two different ExciseCustomsVAT shapes live in this class. This one uses
                /// ExciseCustomsVATJson directly, while DutyTaxPay.ExciseCustomsVAT uses
                /// ExciseCustomsVATWithCustomJson. They serialize under the same key name but at
                /// different depths.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// No JsonProperty here sets a name, so every JSON key is the property name exactly
                /// as spelled, such as TardingAccTotCred. Renaming a property changes the key it
                /// reads and writes.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long TotOthDirectExpenses { get; set; }
                /// <summary>
                /// TotOthDirectExpenses above is a separately stored figure; no code checks it
                /// against these rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// When DutyTaxPay is null, the whole key is dropped. When it exists but its
                /// ExciseCustomsVAT is null, an empty object {} is written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }

                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6_22MainJson.ITRJSon.ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }
                /// <summary>
                /// Stored separately from ManufacturingAccountJSon.CostOfGoodsPrdcd; nothing in
                /// these classes copies one into the other.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
            }
            /// <summary>
            /// Profit-and-loss section: optional credit and debit blocks, lists of 44AE business
            /// and goods-carriage rows, 44E totals, and figures for the NoBooksOfAcc rows.
            /// </summary>
            public class PARTA_PLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.CreditsToPLJSon CreditsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.DebitsToPLJSon DebitsToPL { get; set; }
                /// <summary>
                /// A null list omits the key. Each row holds only strings, none with a
                /// ShouldSerialize hook, so null fields inside a row follow the serializer's
                /// default handling.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }
                /// <summary>
                /// TotalNumOfMonths and the two presumptive-income totals are stored values.
                /// Nothing here adds up the HoldingPeriod or PresumptiveIncome values of the
                /// GoodsDtlsUs44AE rows into them.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                /// <summary>
                /// One row per Section with its GrossReceipt and NetProfit; a null list is left out
                /// of the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
                /// <summary>
                /// Unlike the list above, NoBooksOfAccPL has no JsonProperty attribute, so a null
                /// value follows the serializer settings instead of being dropped. Its GrossReceipt
                /// and NetProfit are not summed from NoBooksOfAccPLDetails.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
            }
            /// <summary>
            /// TotCreditsToPL is stored, not computed from GrossProfitTrnsfFrmTrdAcc and OthIncome.
            /// </summary>
            public class CreditsToPLJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.OthIncomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Ten named income figures, an optional list of other income rows, MiscOthIncome and
            /// TotOthIncome; the class keeps no relationship between them.
            /// </summary>
            public class OthIncomeJSon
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
                /// Null rows are omitted. Each row's Amount is not added into MiscOthIncome or
                /// TotOthIncome by any code here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            /// <summary>
            /// Two optional sub-objects. If both are null but DebitsToPL itself is set, the section
            /// serializes as an empty object {}.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.DebitPlAcntJSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.TaxProvApprJSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// Expense side of the profit-and-loss account: flat expense figures interleaved with
            /// optional nested detail objects whose types are declared under ITRJSon, plus the
            /// nested BadDebtDtls block. The later figures PBIDTA and PBT are stored, not computed
            /// from the expenses.
            /// </summary>
            public class DebitPlAcntJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.EmployeeCompJSon EmployeeComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.RoyalityDtlsJSon RoyalityDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.RatesTaxesPaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// Itemised other expenses. OtherExpenses below is a separate stored figure, not a
                /// sum of these rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                public long OtherExpenses { get; set; }
                /// <summary>
                /// Dropped from the output when null, taking every bad-debt row and total with it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }
                /// <summary>
                /// Bad-debt breakdown in two row lists: one keyed by PAN with an optional Aadhaar,
                /// and OthersPANNotAvlblDtl, made of name-and-address rows. Each list has its own
                /// stored total, alongside OthersAmtLt1Lakh and BadDebt, and none of these totals
                /// is computed.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                    /// <summary>
                    /// PAN has no ShouldSerialize method, so its output follows the serializer's
                    /// null handling. Aadhaar is governed by the method below.
                    /// </summary>
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Newtonsoft calls a public bool ShouldSerialize&lt;Property&gt;() method
                        /// by name before writing that property. Returning false for null or ""
                        /// drops the Aadhaar key, so a row with Aadhaar "" writes only PAN and
                        /// Amount. Reading JSON is unaffected, and renaming Aadhaar without
                        /// renaming this method silently loses the check.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public long Amount { get; set; }
                    }
                    public long BadDebtAmtDtlsTotal { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                    /// <summary>
                    /// Address row. The optional address parts each have a ShouldSerialize hook,
                    /// while Name, FlatDoorBlockNumber, TownCityDistrict, StateCode, CountryCode
                    /// and Amount are written as they stand.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { get; set; }
                        public string FlatDoorBlockNumber { get; set; }
                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// Same naming-convention hook as ShouldSerializeAadhaar: a null or empty
                        /// PremisesBuildingName is left out of the output.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {
                            if (string.IsNullOrEmpty(PremisesBuildingName)) return false;
                            else return true;
                        }
                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Omits RoadStreetPostOffice when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {
                            if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false;
                            else return true;
                        }
                        public string AreaLocality { get; set; }
                        /// <summary>
                        /// Omits AreaLocality when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (string.IsNullOrEmpty(AreaLocality)) return false;
                            else return true;
                        }
                        public string TownCityDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Omits ZipCode when it is null or empty, independently of whether PinCode
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;
                            else return true;
                        }
                        public long PinCode { get; set; }
                        /// <summary>
                        /// Zero acts as the absent value for the long PinCode: 0 drops the key,
                        /// while any other value, including a negative one, is written. A row read
                        /// from JSON without PinCode ends up at 0 and so does not echo the key
                        /// back.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0) return true;
                            else return false;
                        }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Stored total for the OthersPANNotAvlblDtl rows; no code adds up their Amount
                    /// values.
                    /// </summary>
                    public long OthersPANNotAvlblDtlTotal { get; set; }
                    public long OthersAmtLt1Lakh { get; set; }
                    public long BadDebt { get; set; }
                }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                public long PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR6_22MainJson.ITRJSon.InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are independent stored figures; no arithmetic
                /// here links them or the InterestExpdrtDtls block.
                /// </summary>
                public long PBT { get; set; }
            }
            public partial class EmployeeCompJSon
            {
                /// <summary>
                /// Compensation figures stored as given. When this object is null, DebitPlAcnt
                /// drops the whole EmployeeComp key.
                /// </summary>
                public long SalsWages { get; set; }
                public long Bonus { get; set; }
                public long MedExpReimb { get; set; }
            }
        }
    }
}
