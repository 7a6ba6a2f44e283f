/*
 * Declares the plain data classes that Newtonsoft.Json maps to and from the ITR6_24MainJson
 * document, nested under ITRJSon. They cover the balance-sheet asset blocks, the manufacturing and
 * trading accounts, and the profit-and-loss credit and debit sections. Each class here is only
 * auto-properties, with no logic. Amounts are long and default to 0, while strings, sub-objects
 * and lists default to null. Most sub-object and list members carry NullValueHandling.Ignore, so a
 * null one is left out of written JSON and a JSON null leaves it unset on read. No JsonProperty
 * names are given, so each key is the C# property name, and totals are stored exactly as given,
 * never derived from their parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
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
                            /// <summary>
                            /// Every amount in this file is a long, so it holds whole units only. A
                            /// JSON key that is missing when read leaves the value at 0, which
                            /// cannot be told apart from an explicit 0.
                            /// </summary>
                            public long OthIntAstNetBlock { get; set; }

                            public long IntAstUndrDevlpmnt { get; set; }

                            public long BioAstGrossBlock { get; set; }

                            public long BioAstImprLosses { get; set; }

                            public long BioAstNetBlock { get; set; }

                            /// <summary>
                            /// The non-current financial-asset block is a property of
                            /// PropertyPlantEquipIAS, so its JSON object is written nested inside
                            /// that object's JSON. Because of Ignore, a null value drops the
                            /// FinancialAssets key entirely instead of writing null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }

                            /// <summary>
                            /// Shares its name with CurrentAssetsIAS.FinancialAssetsIAS, but the
                            /// two are separate nested types with different members. Code that
                            /// builds one must name it by its full nesting, and an instance of one
                            /// cannot be assigned where the other is expected.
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
                                /// Stored as given. No member of this class adds up the sub-blocks,
                                /// so a caller that changes a component must also update this total
                                /// itself.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }

                                /// <summary>
                                /// Unlike the current-assets InvestmentsIAS, OtherInvestment here
                                /// is a list of described amounts, and the closing figure is
                                /// TotalNonCurrentInvst rather than TotalCurrentInvst.
                                /// </summary>
                                public class InvestmentsIAS
                                {
                                    public long ListedEquities { get; set; }

                                    public long UnListedEquities { get; set; }

                                    /// <summary>
                                    /// Not tied to the equity lines by any code. For example,
                                    /// ListedEquities 100 and UnListedEquities 40 give Total 140
                                    /// only if the caller stores 140.
                                    /// </summary>
                                    public long Total { get; set; }

                                    public long InvstPrfShares { get; set; }

                                    public long InvstGovtTrust { get; set; }

                                    public long InvstInDebenture { get; set; }

                                    public long InvstInMutualFunds { get; set; }

                                    public long InvstInPartnershpFirm { get; set; }

                                    /// <summary>
                                    /// When null, the key is omitted on write. An empty list is
                                    /// still written as [], since Ignore applies only to null.
                                    /// After reading JSON without this key the property stays null,
                                    /// so check for null before iterating.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    /// <summary>
                                    /// One described line. Both members are always written, and a
                                    /// null OthersDesc appears as a JSON null because it has no
                                    /// Ignore setting.
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        public string OthersDesc { get; set; }

                                        public long OthersAmount { get; set; }

                                    }
                                    /// <summary>
                                    /// Not summed from OtherInvestment. With entries of 30 and 20,
                                    /// the caller has to store 50 here.
                                    /// </summary>
                                    public long OthersTotal { get; set; }

                                    public long TotalNonCurrentInvst { get; set; }
                                }

                                /// <summary>
                                /// Same members as the current-assets TradeReceivablesIAS, but a
                                /// distinct type. Values move between the two only by copying field
                                /// by field.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }

                                    public long UnSecuredConsGoods { get; set; }

                                    public long Doubtful { get; set; }

                                    public long TotalTradeReceivbls { get; set; }
                                }

                                /// <summary>
                                /// TotalLoans is followed by LoansBPPurpose, LoansNotBPPurpose and
                                /// LoansToShrHolders. These three are independent stored values
                                /// that no code here links to the total or to each other.
                                /// </summary>
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; }

                                    public long LoansRltdParties { get; set; }

                                    /// <summary>
                                    /// Same null rule as OtherInvestment: omitted when null,
                                    /// written as [] when empty, and left null after reading JSON
                                    /// that lacks the key.
                                    /// </summary>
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
                                /// DefrdTaxAsst comes after TotalOthFinancialAsst as a separate
                                /// stored value. Neither figure is computed from the deposit lines
                                /// by this class.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }

                                    public long OtherDeposits { get; set; }


                                    public long TotalOthFinancialAsst { get; set; }

                                    public long DefrdTaxAsst { get; set; }
                                }

                                /// <summary>
                                /// The described extra lines sit in OtherNonCurrAsst, with
                                /// OthersTotal, TotalNonCurrAsst and NonCurrAsstDueShrHldr beside
                                /// them as plain stored figures.
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; }

                                    public long AdvancOthCapital { get; set; }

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
                    /// Declared directly inside AssetsIAS, beside NonCurrAssetsIAS. Its nested
                    /// types reuse names from the non-current block, but they are separate types
                    /// with partly different members.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        /// <summary>
                        /// A null Inventories is left out of written JSON. To have the block
                        /// appear, even with every figure at 0, assign an instance.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }

                        public class InventoriesIAS
                        {
                            public long RawMaterials { get; set; }

                            public long WorkInProgress { get; set; }

                            public long FinishedGoods { get; set; }

                            public long StockInTrade { get; set; }

                            public long StoresSpares { get; set; }

                            public long LooseTools { get; set; }

                            public long Others { get; set; }

                            /// <summary>
                            /// Stored as given. For example, RawMaterials 10 and FinishedGoods 5
                            /// leave TotalInventories at 0 unless the caller sets 15.
                            /// </summary>
                            public long TotalInventories { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }

                        /// <summary>
                        /// The current-side counterpart adds CashEquivalents and has no
                        /// OtherFinacialAssets or OtherNonCurrentAssets. It also carries several
                        /// loose totals and OtherCurrentAssets, declared after its nested types.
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
                                /// Here OtherInvestment is a single long, whereas the non-current
                                /// InvestmentsIAS uses a list under the same key. JSON written from
                                /// one shape will not read into the other.
                                /// </summary>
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
                            /// Cash figures plus a list of described extras. BankBalanceOther
                            /// follows TotalCashEquivalents as a separate stored value, not part of
                            /// any computed sum.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                public long BalancesWithBanks { get; set; }

                                public long ChequeDraftsInHand { get; set; }

                                public long CashOnHand { get; set; }

                                /// <summary>
                                /// Omitted from output when null, and written as [] when empty.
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
                            /// Same members and layout as the non-current LoansIAS, but a separate
                            /// type nested under the current FinancialAssetsIAS.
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
                            /// These three figures belong to FinancialAssetsIAS itself. Declaring
                            /// them after nested classes does not change which JSON object they are
                            /// written on.
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }

                            public long TotalFinancialAsst { get; set; }

                            public long CurrentTaxAsst { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                            /// <summary>
                            /// TotalCurrAsst is a member of this nested block, so when written it
                            /// appears inside the OtherCurrentAssets JSON object. If
                            /// OtherCurrentAssets is null, that figure is not written at all.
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

                                public long TotalCurrAsst { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// OpeningInventory and ClosingStock have no Ignore setting. Under default settings, a
            /// null one is written as an explicit null key instead of being left out.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public OpeningInventoryJSon OpeningInventory { get; set; }

                public ClosingStockJSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Besides opening stock, holds purchases, direct costs and factory overheads. The
            /// subtotals OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc are
            /// stored values the caller fills in, not sums taken here.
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
            /// ClsngStckTotal is stored, not added up from ClsngStckRawMaterial and
            /// ClsngStckWrkInPrgrs.
            /// </summary>
            public class ClosingStockJSon
            {
                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Holds revenue lines, a described list of other operating revenue, two duty blocks,
            /// stock and direct costs, and then the gross-profit and intraday trading figures.
            /// </summary>
            public class TradingAccountJSon
            {
                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }

                }

                /// <summary>
                /// Not derived from OtherOperatingRevenueDtls. Two entries of 200 and 300 need 500
                /// stored here by the caller.
                /// </summary>
                public long OperatingRevenueTotal { get; set; }

                public long SalesGrossReceiptsTotal { get; set; }

                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// Dropped from output when null. A second duty block of a different type,
                /// ExciseCustomsVATWithCustomJson, sits under DutyTaxPay.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }

                public long ClsngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// Written and read under exactly this spelling, so renaming the property changes
                /// the JSON key and breaks reading of existing documents.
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
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }

                    public long Amount { get; set; }

                }

                /// <summary>
                /// Wraps a second ExciseCustomsVAT value. The wrapper and its inner value are each
                /// dropped from output when null, so an empty wrapper is written as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }

                /// <summary>
                /// Stored separately from ManufacturingAccountJSon.CostOfGoodsPrdcd. Nothing here
                /// copies one value into the other.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }

                public long GrossProfitFrmBusProf { get; set; }

                public long IntradayTradingTurnOver { get; set; }

                public long IntradayTradingIncome { get; set; }
            }

            /// <summary>
            /// Holds credits and debits as optional sub-objects, and lists for NatOfBus44AE and
            /// GoodsDtlsUs44AE entries with their totals. No-books-of-account figures appear twice:
            /// as a per-section list and as a single NoBooksOfAccPL object.
            /// </summary>
            public class PARTA_PLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }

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
                /// <summary>
                /// One row per goods carriage. TonnageCapacity, HoldingPeriod and PresumptiveIncome
                /// are long, so they take whole numbers only.
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    public string RegNumberGoodsCarriage { get; set; }

                    /// <summary>
                    /// Held as free text; no set of allowed values is enforced by this class.
                    /// </summary>
                    public string OwnedLeasedHiredFlag { get; set; }

                    public long TonnageCapacity { get; set; }

                    public long HoldingPeriod { get; set; }

                    public long PresumptiveIncome { get; set; }

                }

                /// <summary>
                /// These totals are stored beside the GoodsDtlsUs44AE list, not summed from it or
                /// counted from its rows.
                /// </summary>
                public long TotalNumOfMonths { get; set; }

                public long TotalPrsumptvIncUs44EGoods { get; set; }

                public long TotalPrsumptvIncUs44E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }

                    public long GrossReceipt { get; set; }

                    public long NetProfit { get; set; }
                }

                /// <summary>
                /// Has no Ignore setting, unlike the list above it. Under default settings a null
                /// value is written as an explicit null key.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }

                    public long NetProfit { get; set; }
                }
            }

            /// <summary>
            /// TotCreditsToPL is stored as given, not added up from GrossProfitTrnsfFrmTrdAcc and
            /// the OthIncome figures.
            /// </summary>
            public class CreditsToPLJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }

                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Other income lines and a described list, with MiscOthIncome and TotOthIncome kept as
            /// stored figures, not computed from the lines.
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
                /// Rows of NatureOfIncome and Amount. The list is omitted when null and written as
                /// [] when empty.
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
            /// Holds the debit side as two optional sub-objects, each dropped from output when
            /// null.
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
                /// Mostly flat long amounts. Employee compensation, insurance, commission, royalty,
                /// professional and rates-and-taxes details are optional sub-objects, each omitted
                /// when null.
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

                public long AuditFee { get; set; }

                /// <summary>
                /// Omitted when null and written as [] when empty. Reading JSON without this key
                /// leaves it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                /// <summary>
                /// A single stored amount beside the OtherExpensesDtls list; no member here sums it
                /// from that list.
                /// </summary>
                public long OtherExpenses { get; set; }
            }
        }
    }
}
