/*
 * Plain data classes that Newtonsoft.Json maps to and from nested JSON objects of amounts, grouped
 * as asset schedules, a manufacturing account, a trading account and profit-and-loss credits and
 * debits. Serialization starts at the outer class and walks each property, so the C# nesting fixes
 * the JSON nesting, and each property name becomes the JSON key because no PropertyName is given.
 * Amounts are long and labels are string; no member computes anything, so each total is written
 * exactly as assigned and defaults to 0. Object and list properties marked
 * NullValueHandling.Ignore are left out when null, while unmarked ones follow the serializer's own
 * null setting.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6_25MainJson {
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
                            /// <summary>
                            /// No property here is derived from another: with BioAstGrossBlock 1000
                            /// and BioAstImprLosses 200, BioAstNetBlock stays 0 until the caller
                            /// assigns it.
                            /// </summary>
                            public long OthIntAstNetBlock { get; set; }
                            public long IntAstUndrDevlpmnt { get; set; }
                            public long BioAstGrossBlock { get; set; }
                            public long BioAstImprLosses { get; set; }
                            public long BioAstNetBlock { get; set; }

                            /// <summary>
                            /// The type resolves to the FinancialAssetsIAS declared just below
                            /// inside PropertyPlantEquipIAS, not to the same-named class under
                            /// CurrentAssetsIAS, so the two shapes can be changed independently.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }


                            /// <summary>
                            /// Holds the non-current financial asset groups; every sub-object is
                            /// optional in the output, so a null Investments simply drops that key
                            /// rather than writing null.
                            /// </summary>
                            public class FinancialAssetsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }
                                /// <summary>
                                /// This total lives inside FinancialAssetsIAS, so the key appears
                                /// only when the FinancialAssets property above is non-null; it is
                                /// not summed from the sibling groups.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }

                                /// <summary>
                                /// Investment amounts for the non-current side; OtherInvestment
                                /// here is a list of description and amount pairs, unlike the
                                /// single long of the same name in the current-asset
                                /// InvestmentsIAS.
                                /// </summary>
                                public class InvestmentsIAS
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    /// <summary>
                                    /// Total, OthersTotal and TotalNonCurrentInvst are three
                                    /// separate stored values; none is recomputed from
                                    /// ListedEquities, UnListedEquities or the list entries.
                                    /// </summary>
                                    public long Total { get; set; }
                                    public long InvstPrfShares { get; set; }
                                    public long InvstGovtTrust { get; set; }
                                    public long InvstInDebenture { get; set; }
                                    public long InvstInMutualFunds { get; set; }
                                    public long InvstInPartnershpFirm { get; set; }

                                    /// <summary>
                                    /// Null omits the key, but an empty list is still written as
                                    /// [], so callers wanting the key absent must leave it null.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }

                                    /// <summary>
                                    /// Not summed from OtherInvestment: entries of 200 and 300
                                    /// leave this at 0 unless the caller sets 500.
                                    /// </summary>
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrentInvst { get; set; }

                                    /// <summary>
                                    /// OthersDesc has no Ignore attribute, so a null description is
                                    /// written or skipped according to the serializer settings in
                                    /// use.
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }

                                }

                                /// <summary>
                                /// Serializes flat, e.g. SecuredConsGoods 100, UnSecuredConsGoods
                                /// 50, Doubtful 0 give those three keys plus TotalTradeReceivbls,
                                /// which stays 0 unless the caller sets it to 150.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    public long TotalTradeReceivbls { get; set; }
                                }

                                /// <summary>
                                /// Same members as the current-asset LoansIAS further down, but a
                                /// distinct type with its own nested OtherLoansIAS; edits to one do
                                /// not reach the other.
                                /// </summary>
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }

                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    /// <summary>
                                    /// OthersTotal and TotalLoans are stored independently of the
                                    /// OtherLoans list and of SecurityDepsts and LoansRltdParties.
                                    /// </summary>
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
                                /// A flat group of longs with no optional children, so every key is
                                /// written whenever OtherFinacialAssets itself is non-null.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }

                                }

                                /// <summary>
                                /// Mixes fixed amounts with a list of free-form entries;
                                /// OthersTotal and TotalNonCurrAsst are not derived from that list.
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }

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
                    /// Sibling of NonCurrAssetsIAS inside AssetsIAS; inside this class the names
                    /// FinancialAssetsIAS, InvestmentsIAS and LoansIAS resolve to the classes
                    /// nested here, not to the non-current ones.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }

                        /// <summary>
                        /// TotalInventories is a plain stored value, not the sum of RawMaterials
                        /// through Others.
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
                        /// Shaped differently from the non-current FinancialAssetsIAS: it adds
                        /// CashEquivalents, and OtherFinancialAsst is a single long here instead of
                        /// an object.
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
                            /// <summary>
                            /// These three longs carry no attribute, so they are written even when
                            /// every optional sub-object above is null.
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }
                            public long TotalFinancialAsst { get; set; }
                            public long CurrentTaxAsst { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                            /// <summary>
                            /// OtherInvestment is a long here; copying data from the non-current
                            /// InvestmentsIAS, where the same key holds a list, needs an explicit
                            /// conversion such as summing the OthersAmount values.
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
                            /// A separate type from the non-current TradeReceivablesIAS even though
                            /// the members match, so JSON for one deserializes into the other only
                            /// by matching key names.
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                public long SecuredConsGoods { get; set; }
                                public long UnSecuredConsGoods { get; set; }
                                public long Doubtful { get; set; }
                                public long TotalTradeReceivbls { get; set; }

                            }

                            /// <summary>
                            /// Cash components plus an optional list of other entries; OthersTotal
                            /// and TotalCashEquivalents are not recomputed from BalancesWithBanks,
                            /// ChequeDraftsInHand, CashOnHand or the list.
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
                            /// Same members as the non-current LoansIAS; it resolves here because
                            /// it is nested in this FinancialAssetsIAS.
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
                            /// Groups other current assets with a list of description and amount
                            /// pairs.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                public long AdvancOthCapital { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrentAsst { get; set; }
                                /// <summary>
                                /// TotalCurrAsst sits inside OtherCurrentAssetsIAS, so when
                                /// OtherCurrentAssets is null this total is omitted along with the
                                /// whole group.
                                /// </summary>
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
            /// OpeningInventory and ClosingStock carry no Ignore attribute, so a null one is
            /// written or skipped according to the serializer settings rather than always dropped.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public OpeningInventoryJSon OpeningInventory { get; set; }
                public ClosingStockJSon ClosingStock { get; set; }
                /// <summary>
                /// CostOfGoodsPrdcd is stored, not derived from the opening and closing classes,
                /// and nothing copies it into TradingAccountJSon.GoodsCostPrdcdFrmMA.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Declared directly under ITRJSon rather than inside ManufacturingAccountJSon, so
            /// other classes in ITRJSon can name it without qualification.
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
                /// <summary>
                /// TotalFactoryOverheads and TotalDebtsManfctrngAcc are stored values; nothing adds
                /// up the wage, expense or factory lines.
                /// </summary>
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }
            }

            /// <summary>
            /// ClsngStckTotal is not computed from ClsngStckRawMaterial and ClsngStckWrkInPrgrs.
            /// </summary>
            public class ClosingStockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Revenue, stock and direct-cost amounts for one account; every total in it is written
            /// as assigned, so a caller must fill each one, or it serializes as 0.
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
                /// This ExciseCustomsVAT and the one inside DutyTaxPayJSon share a key name but use
                /// different types and sit at different depths in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// The key is spelled exactly as the property is, so renaming it changes the JSON
                /// that is produced and read.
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
                /// Independent of ManufacturingAccountJSon.CostOfGoodsPrdcd; the two must be kept
                /// equal by the caller if both are to match.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }

                /// <summary>
                /// One entry of the OtherOperatingRevenueDtls list; OperatingRevenueTotal is not
                /// summed from these entries.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// One entry of the OtherDirectExpenses list; TotOthDirectExpenses is stored
                /// separately from these amounts.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Wraps a single optional object, so a DutyTaxPayJSon whose ExciseCustomsVAT is
                /// null serializes as {}.
                /// </summary>
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }

            }

            /// <summary>
            /// Optional credit, debit and list sections for profit and loss; NoBooksOfAccPL has no
            /// Ignore attribute, so a null value follows the serializer setting instead of being
            /// dropped.
            /// </summary>
            public class PARTA_PLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These three totals are stored, not derived from the list entries: two
                /// GoodsDtlsUs44AE entries with PresumptiveIncome 60000 and 40000 leave
                /// TotalPrsumptvIncUs44E at 0 unless set to 100000.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }

                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }

                /// <summary>
                /// Each entry holds three strings written as given; nothing here checks CodeAE
                /// against a list of codes.
                /// </summary>
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// OwnedLeasedHiredFlag is a free string and TonnageCapacity and HoldingPeriod are
                /// plain longs, so no range or value check happens during serialization.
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
                /// One row per Section string, kept apart from the single NoBooksOfAccPL aggregate
                /// below, which is not summed from these rows.
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }

                /// <summary>
                /// Holds a single GrossReceipt and NetProfit pair with no link to the per-section
                /// list.
                /// </summary>
                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }

            }

            /// <summary>
            /// TotCreditsToPL is stored, not the sum of GrossProfitTrnsfFrmTrdAcc and
            /// OthIncome.TotOthIncome.
            /// </summary>
            public class CreditsToPLJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Named income amounts plus an optional list of other items; MiscOthIncome and
            /// TotOthIncome are stored separately from the list and from the named amounts.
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
                /// One entry of OtherIncDtls as a NatureOfIncome label with its Amount.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Both children are optional, so with both null this object serializes as {}.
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
                /// A flat run of expense amounts mixed with optional detail objects; each long is
                /// written even when the detail objects next to it are null.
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

                /// <summary>
                /// Each detail object here is left out of the JSON when null, so callers can skip
                /// any group they do not fill.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }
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
                public RatesTaxesPaysJSon RatesTaxesPays { get; set; }
                /// <summary>
                /// AuditFee is a plain long, so it is written even when RatesTaxesPays above is
                /// null.
                /// </summary>
                public long AuditFee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                /// OtherExpenses is a stored amount, not derived from the OtherExpensesDtls list
                /// above it.
                /// </summary>
                public long OtherExpenses { get; set; }
            }

        }
    }
}
