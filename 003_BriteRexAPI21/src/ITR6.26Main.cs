/*
 * Declares plain Newtonsoft.Json data classes that mirror a nested JSON document: an asset
 * schedule split into non-current and current parts, followed by manufacturing, trading and
 * profit-and-loss sections. A caller builds the object graph and fills every amount, including
 * each total. The serializer then writes it out as JSON, or reads JSON back into the same shape.
 * Apart from two ShouldSerialize hooks, the members are auto-properties with no validation or
 * arithmetic, and each member name is used unchanged as its JSON key. Reference-typed members
 * marked with NullValueHandling.Ignore drop out of the output when null, while long amounts
 * without a hook are always written, as 0 when unset.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_BSIndASJSon
            {
                public partial class AssetsIAS
                {
                    /// <summary>
                    /// Groups the non-current side of the asset schedule; its only property is
                    /// PropertyPlantEquip, so every non-current figure, financial assets included,
                    /// is reached through that one object.
                    /// </summary>
                    public class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// When PropertyPlantEquip is null the key is left out of the output rather
                        /// than written as null; when reading, a JSON null under this key leaves
                        /// the property at whatever value it already had.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        /// <summary>
                        /// Holds gross, depreciation or amortisation, impairment and net figures
                        /// for several asset groups as separate longs; nothing here derives a net
                        /// figure from the others, so each value written is exactly what the caller
                        /// assigned.
                        /// </summary>
                        public class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Every amount is a non-nullable long, so an unset amount cannot be
                            /// told apart from a real zero: both serialize as 0, and a key missing
                            /// from the input JSON also reads back as 0.
                            /// </summary>
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long ImpairmentLosses { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long InvstPropGrossBlock { get; set; }
                            public long InvstPropDepreciation { get; set; }
                            public long InvstPropImprLosses { get; set; }
                            public long InvstPropNetBlock { get; set; }
                            public long GoodWlGrossBlock { get; set; }
                            public long GoodWlImprLosses { get; set; }
                            public long GoodWlNetBlock { get; set; }
                            public long OthIntAstGrossBlock { get; set; }
                            public long OthIntAstAmortisation { get; set; }
                            public long OthIntAstImprLosses { get; set; }
                            public long OthIntAstNetBlock { get; set; }
                            public long IntAstUndrDevlpmnt { get; set; }
                            public long BioAstGrossBlock { get; set; }
                            public long BioAstImprLosses { get; set; }
                            public long BioAstNetBlock { get; set; }

                            /// <summary>
                            /// FinancialAssets is a property of PropertyPlantEquipIAS, so in the
                            /// JSON it appears as a child object inside the PropertyPlantEquip
                            /// object, not as a sibling of it under the non-current assets object.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }

                            /// <summary>
                            /// This FinancialAssetsIAS is a distinct type from the one nested in
                            /// CurrentAssetsIAS despite the shared name; the two are not assignable
                            /// to each other, and code must reach the right one through its
                            /// enclosing class.
                            /// </summary>
                            public class FinancialAssetsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }

                                /// <summary>
                                /// No JsonProperty name is given, so the key is spelled exactly as
                                /// the property is; renaming the property changes the key the
                                /// serializer both writes and expects when reading.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }

                                /// <summary>
                                /// TotalNonCurrntAsst is a stored figure, not a sum of the
                                /// sub-objects, so it matches them only if whoever fills the graph
                                /// updates it alongside them.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }

                                /// <summary>
                                /// Unlike the current-assets investments class, OtherInvestment
                                /// here is a list of described amounts rather than a single long,
                                /// so the two classes accept different JSON under the same key.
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

                                    /// <summary>
                                    /// A null list is omitted from the output, while an empty list
                                    /// is written as an empty JSON array; callers choose between
                                    /// the two by leaving the property null or assigning a new
                                    /// list.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    /// <summary>
                                    /// Nothing here sums the OtherInvestment entries into
                                    /// OthersTotal; with entries of 300 and 200, OthersTotal still
                                    /// serializes as 0 unless the caller assigns it.
                                    /// </summary>
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrentInvst { get; set; }

                                    public class OtherInvestmentIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc carries no null handling attribute, so a null
                                        /// description is written as a JSON null under default
                                        /// serializer settings.
                                        /// </summary>
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }

                                /// <summary>
                                /// Has the same four members as the current-assets receivables
                                /// class, but it is a separate type and cannot be assigned to or
                                /// from it.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    public long TotalTradeReceivbls { get; set; }
                                }

                                /// <summary>
                                /// The OtherLoans list follows the same null-versus-empty rule as
                                /// OtherInvestment, and OthersTotal and TotalLoans are again plain
                                /// stored values with no link to the list.
                                /// </summary>
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }

                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalLoans { get; set; }
                                    public long LoansBPPurpose { get; set; }
                                    public long LoansNotBPPurpose { get; set; }
                                    public long LoansToShrHolders { get; set; }

                                    public class OtherLoansIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }

                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }
                                }

                                /// <summary>
                                /// TotalNonCurrAsst here is separate from TotalNonCurrntAsst on the
                                /// parent FinancialAssetsIAS; the two keys are spelled differently
                                /// and sit at different depths, so setting one leaves the other
                                /// untouched.
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }

                                    /// <summary>
                                    /// The list is optional; entries are not summed into
                                    /// OthersTotal or TotalNonCurrAsst, which keep whatever the
                                    /// caller assigned.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrAsst { get; set; }
                                    public long NonCurrAsstDueShrHldr { get; set; }

                                    public class OtherNonCurrAsstIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// Groups the current side of the asset schedule with two optional sub-objects;
                    /// unlike the non-current class, its financial assets hang directly off it
                    /// rather than off a property-plant object.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }

                        /// <summary>
                        /// TotalInventories is stored alongside the seven category fields and not
                        /// computed from them.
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
                        /// Mixes optional sub-objects with flat amounts: OtherFinancialAsst is a
                        /// single long here rather than an object, and TotalFinancialAsst and
                        /// CurrentTaxAsst are written even when zero.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }
                            public long OtherFinancialAsst { get; set; }
                            public long TotalFinancialAsst { get; set; }
                            public long CurrentTaxAsst { get; set; }

                            /// <summary>
                            /// OtherCurrentAssets sits inside this FinancialAssetsIAS, so its
                            /// TotalCurrAsst member is written two objects below the current-assets
                            /// object, not directly on it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                            /// <summary>
                            /// OtherInvestment is a single long in this class, so JSON carrying an
                            /// array under that key will not map here the way it does in the
                            /// non-current investments class.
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

                            public class TradeReceivablesIAS
                            {
                                public long SecuredConsGoods { get; set; }
                                public long UnSecuredConsGoods { get; set; }
                                public long Doubtful { get; set; }
                                public long TotalTradeReceivbls { get; set; }
                            }

                            /// <summary>
                            /// OtherCashDtls carries described extra cash lines; OthersTotal,
                            /// TotalCashEquivalents and BankBalanceOther are independent stored
                            /// longs that nothing here links to the list or to the three balance
                            /// fields.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                public long BalancesWithBanks { get; set; }
                                public long ChequeDraftsInHand { get; set; }
                                public long CashOnHand { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalCashEquivalents { get; set; }
                                public long BankBalanceOther { get; set; }

                                public class OtherCashDtlsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Member for member this has the same shape as the non-current
                            /// LoansIAS, yet it is a separate type, so a non-current loans object
                            /// cannot be reused here without copying its fields.
                            /// </summary>
                            public class LoansIAS
                            {
                                public long SecurityDepsts { get; set; }
                                public long LoansRltdParties { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalLoans { get; set; }
                                public long LoansBPPurpose { get; set; }
                                public long LoansNotBPPurpose { get; set; }
                                public long LoansToShrHolders { get; set; }

                                public class OtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Holds one advance figure plus a described list; OthersTotal,
                            /// TotalOthCurrentAsst and TotalCurrAsst are independent longs, none
                            /// derived from the list or from each other.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                public long AdvancOthCapital { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrentAsst { get; set; }
                                public long TotalCurrAsst { get; set; }

                                public class OthersCurrentAsstsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                        }
                    }
                }
            }

            /// <summary>
            /// OpeningInventory and ClosingStock have no NullValueHandling attribute, so when left
            /// null they are still written, as JSON nulls under default serializer settings, unlike
            /// the attributed sub-objects elsewhere in this graph.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public OpeningInventoryJSon OpeningInventory { get; set; }
                public ClosingStockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Declared beside ManufacturingAccountJSon inside ITRJSon rather than nested in it;
            /// besides the opening stock fields it holds purchase, wage and factory expense lines,
            /// and TotalFactoryOverheads and TotalDebtsManfctrngAcc are set by the caller, not
            /// computed.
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
            /// ClsngStckTotal is stored alongside its two parts and not computed from them; leaving
            /// it unset writes 0 even when both parts are non-zero.
            /// </summary>
            public class ClosingStockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// A flat set of revenue and cost amounts with three optional nested parts; every long,
            /// the intraday and futures figures included, is always emitted, so an unused section
            /// still shows zeros.
            /// </summary>
            public class TradingAccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// ExciseCustomsVAT here is typed ExciseCustomsVATJson, while DutyTaxPay below
                /// wraps a property of the same name typed ExciseCustomsVATWithCustomJson, so the
                /// same key carries different types at the two depths.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// Serialized under exactly this spelling because the member name is the key;
                /// renaming it alters the output and stops existing JSON from binding.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long TotOthDirectExpenses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }

                /// <summary>
                /// Not read from ManufacturingAccountJSon.CostOfGoodsPrdcd; the two are separate
                /// stored values, and any agreement between them is up to the caller.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
                public long TurnoverFutureTrd { get; set; }
                public long IncomeFutureTrd { get; set; }

                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// If its only property is null, this object serializes as an empty JSON object,
                /// because only the null ExciseCustomsVAT is dropped, not the wrapper itself.
                /// </summary>
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// Combines the credits and debits sub-objects with lists and figures under 44AE, 44E
            /// and no-books names; NoBooksOfAccPL lacks the attribute its siblings have, so it is
            /// written as null when unset, while TotalNumOfMonths and the two totals always appear.
            /// </summary>
            public class PARTA_PLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }

                /// <summary>
                /// Each list is dropped when null and written as an array otherwise; entries are
                /// not checked against TotalNumOfMonths or the totals below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }

                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// OwnedLeasedHiredFlag is a free string with no restriction on its values here,
                /// and TonnageCapacity, HoldingPeriod and PresumptiveIncome are independent longs
                /// with no calculation linking them.
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }

                /// <summary>
                /// Each row is tagged with a free Section string; the single NoBooksOfAccPLJson
                /// pair below is not summed from these rows.
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }

                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
            }

            /// <summary>
            /// TotCreditsToPL is a stored value; nothing here adds GrossProfitTrnsfFrmTrdAcc and
            /// the other-income total into it.
            /// </summary>
            public class CreditsToPLJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Every income line is a long that is always written, except the two guarded by
            /// ShouldSerialize methods below; TotOthIncome and MiscOthIncome are not derived from
            /// OtherIncDtls.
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }

                /// <summary>
                /// Unlike the other amounts in this class, LiabilityWrittenBack and AmtofInterest
                /// can drop out of the output: Newtonsoft finds the matching ShouldSerialize method
                /// by its name and calls it before writing the property.
                /// </summary>
                public long LiabilityWrittenBack { get; set; }
                /// <summary>
                /// Returns true for any non-zero value, negatives included: 500 or -200 is written,
                /// while 0 leaves the key out; reading JSON is unaffected, and a missing key leaves
                /// the value at 0.
                /// </summary>
                public bool ShouldSerializeLiabilityWrittenBack() { if (LiabilityWrittenBack != 0) return true; else return false; }

                public long AmtofInterest { get; set; }
                /// <summary>
                /// Follows the same rule as LiabilityWrittenBack, so a zero AmtofInterest produces
                /// JSON without the key, and reading that JSON back yields 0 again.
                /// </summary>
                public bool ShouldSerializeAmtofInterest() { if (AmtofInterest != 0) return true; else return false; }

                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Both sub-objects are optional; with both null this serializes as an empty JSON
            /// object rather than being dropped.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { get; set; }
            }

            public partial class DebitPlAcntJSon
            {
                /// <summary>
                /// The flat expense amounts are always written, including zeros, while the nested
                /// EmployeeComp, Insurances and CommissionExpdrDtls objects are dropped from the
                /// output when null.
                /// </summary>
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployeeCompJSon EmployeeComp { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }
            }
        }
    }
}
