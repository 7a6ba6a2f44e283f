/*
 * Declares the data shapes that Newtonsoft.Json reads and writes for several ITR-6 schedules:
 * balance-sheet assets, the manufacturing account with opening and closing stock, the trading
 * account, and the profit and loss account with its credit and debit sides. The types declared
 * here hold only auto-properties and no methods, so every total is a stored number that the code
 * filling the object must set; nothing here adds up its parts. Amounts are long and default to 0,
 * so a key absent from the input reads as 0 and is always written back. Members marked
 * NullValueHandling.Ignore are left out of the output when null, while unmarked strings and
 * objects are written as null under default settings. Nesting a class adds no JSON key; only
 * properties do.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            #region ITR-6 U-2-3 Schedule BS (Indian AS Balance Sheet)
            public partial class PARTA_BSIndASJSon
            {
                #region Assets
                public partial class AssetsIAS
                {
                    #region Non-Current Assets
                    public partial class NonCurrAssetsIAS
                    {
                        #region Property, Plant and Equipment
                        public partial class PropertyPlantEquipIAS
                        {
                            #region Financial Assets
                            public partial class FinancialAssetsIAS
                            {
                                #region Investments
                                /// <summary>
                                /// Non-current investment amounts, written as flat numeric keys
                                /// plus one optional array. OtherInvestment holds description and
                                /// amount pairs, while OthersTotal and TotalNonCurrentInvst are
                                /// separate stored numbers that this class never derives: with two
                                /// list entries of 300 and 200, OthersTotal stays 0 unless the
                                /// caller sets it. A null OtherInvestment is omitted from output,
                                /// but an empty list is still written as []. The current-assets
                                /// InvestmentsIAS further down is a different type whose
                                /// OtherInvestment is a single long, so an array under that key
                                /// cannot be read into it.
                                /// </summary>
                                public class InvestmentsIAS
                                {
                                    /// <summary>
                                    /// ListedEquities
                                    /// </summary>
                                    public long ListedEquities { get; set; }

                                    /// <summary>
                                    /// UnListedEquities
                                    /// </summary>
                                    public long UnListedEquities { get; set; }

                                    /// <summary>
                                    /// Total
                                    /// </summary>
                                    public long Total { get; set; }

                                    /// <summary>
                                    /// InvstPrfShares
                                    /// </summary>
                                    public long InvstPrfShares { get; set; }

                                    /// <summary>
                                    /// InvstGovtTrust
                                    /// </summary>
                                    public long InvstGovtTrust { get; set; }

                                    /// <summary>
                                    /// InvstInDebenture
                                    /// </summary>
                                    public long InvstInDebenture { get; set; }

                                    /// <summary>
                                    /// InvstInMutualFunds
                                    /// </summary>
                                    public long InvstInMutualFunds { get; set; }

                                    /// <summary>
                                    /// InvstInPartnershpFirm
                                    /// </summary>
                                    public long InvstInPartnershpFirm { get; set; }

                                    /// <summary>
                                    /// OtherInvestmentIAS
                                    /// </summary>
                                    public class OtherInvestmentIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }

                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }

                                    /// <summary>
                                    /// OtherInvestment
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherInvestmentIAS> OtherInvestment { get; set; }

                                    /// <summary>
                                    /// OthersTotal
                                    /// </summary>
                                    public long OthersTotal { get; set; }

                                    /// <summary>
                                    /// TotalNonCurrentInvst
                                    /// </summary>
                                    public long TotalNonCurrentInvst { get; set; }
                                }
                                #endregion Investments

                                #region Trade receivables
                                /// <summary>
                                /// Non-current trade receivables as three amounts and a stored
                                /// total. The summary formula for TotalTradeReceivbls is kept by
                                /// whoever fills the object, not by the class: setting 100, 50 and
                                /// 10 leaves the total at 0 until it is set to 160, and a
                                /// mismatched total is serialized exactly as given. With no
                                /// reference-type members and no attributes, all four keys are
                                /// always written, and any key missing from the input reads as 0.
                                /// The current-assets TradeReceivablesIAS has identical members but
                                /// is a separate type, so values move between them only by copying
                                /// each property.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    /// <summary>
                                    /// SecuredConsGoods (Secured Considered good)
                                    /// </summary>
                                    public long SecuredConsGoods { get; set; }

                                    /// <summary>
                                    /// UnSecuredConsGoods (Unsecured Considered good)
                                    /// </summary>
                                    public long UnSecuredConsGoods { get; set; }

                                    /// <summary>
                                    /// Doubtful
                                    /// </summary>
                                    public long Doubtful { get; set; }

                                    /// <summary>
                                    /// TotalTradeReceivbls
                                    /// [SecuredConsGoods + UnSecuredConsGoods + Doubtful]
                                    /// </summary>
                                    public long TotalTradeReceivbls { get; set; }

                                }
                                #endregion Trade receivables

                                #region Loans
                                /// <summary>
                                /// LoansIAS
                                /// </summary>
                                public class LoansIAS
                                {
                                    /// <summary>
                                    /// SecurityDepsts
                                    /// </summary>
                                    public long SecurityDepsts { get; set; }

                                    /// <summary>
                                    /// LoansRltdParties
                                    /// </summary>
                                    public long LoansRltdParties { get; set; }

                                    /// <summary>
                                    /// OtherLoansIAS
                                    /// </summary>
                                    public class OtherLoansIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }

                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }

                                    /// <summary>
                                    /// OtherLoans
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherLoansIAS> OtherLoans { get; set; }

                                    /// <summary>
                                    /// OthersTotal
                                    /// </summary>
                                    public long OthersTotal { get; set; }

                                    /// <summary>
                                    /// TotalLoans
                                    /// [SecurityDepsts + LoansRltdParties + OthersTotal]
                                    /// </summary>
                                    public long TotalLoans { get; set; }

                                    /// <summary>
                                    /// LoansBPPurpose
                                    /// </summary>
                                    public long LoansBPPurpose { get; set; }

                                    /// <summary>
                                    /// LoansNotBPPurpose
                                    /// </summary>
                                    public long LoansNotBPPurpose { get; set; }

                                    /// <summary>
                                    /// LoansToShrHolders
                                    /// </summary>
                                    public long LoansToShrHolders { get; set; }
                                }
                                #endregion Loans

                                #region Other non-current assets
                                /// <summary>
                                /// OtherNonCurrentAssetsIAS
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {
                                    /// <summary>
                                    /// CapitalAdvanc
                                    /// </summary>
                                    public long CapitalAdvanc { get; set; }

                                    /// <summary>
                                    /// AdvancOthCapital
                                    /// </summary>
                                    public long AdvancOthCapital { get; set; }

                                    /// <summary>
                                    /// OtherNonCurrAsstIAS
                                    /// </summary>
                                    public class OtherNonCurrAsstIAS
                                    {
                                        /// <summary>
                                        /// OthersDesc
                                        /// </summary>
                                        public string OthersDesc { get; set; }

                                        /// <summary>
                                        /// OthersAmount
                                        /// </summary>
                                        public long OthersAmount { get; set; }
                                    }

                                    /// <summary>
                                    /// OtherNonCurrAsst
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public System.Collections.Generic.List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }

                                    /// <summary>
                                    /// OthersTotal
                                    /// </summary>
                                    public long OthersTotal { get; set; }

                                    /// <summary>
                                    /// TotalNonCurrAsst
                                    /// </summary>
                                    public long TotalNonCurrAsst { get; set; }

                                    /// <summary>
                                    /// NonCurrAsstDueShrHldr
                                    /// </summary>
                                    public long NonCurrAsstDueShrHldr { get; set; }
                                }
                                #endregion Other non-current assets

                                /// <summary>
                                /// OtherNonCurrentAssets
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }

                                #region Other Financial Assets
                                /// <summary>
                                /// Other non-current financial assets: two deposit amounts, their
                                /// stored subtotal and a deferred tax figure. Per the summary
                                /// formula, DefrdTaxAsst sits outside TotalOthFinancialAsst, so
                                /// deposits of 1000 and 250 give a subtotal of 1250 whatever
                                /// DefrdTaxAsst holds; folding it in would change what the stored
                                /// total means. None of these values is derived by the class, and
                                /// the enclosing class's TotalNonCurrntAsst is a further stored
                                /// figure this class does not feed. Under default settings the
                                /// class name never appears in the JSON; only property names become
                                /// keys, so renaming a property changes the wire format while
                                /// renaming the class does not.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    /// <summary>
                                    /// BankDeposits
                                    /// </summary>
                                    public long BankDeposits { get; set; }

                                    /// <summary>
                                    /// OtherDeposits
                                    /// </summary>
                                    public long OtherDeposits { get; set; }

                                    /// <summary>
                                    /// TotalOthFinancialAsst
                                    /// [BankDeposits + OtherDeposits]
                                    /// </summary>
                                    public long TotalOthFinancialAsst { get; set; }

                                    /// <summary>
                                    /// DefrdTaxAsst
                                    /// </summary>
                                    public long DefrdTaxAsst { get; set; }
                                }

                                #endregion Other Financial Assets
                                /// <summary>
                                /// TotalNonCurrntAsst
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }

                            }
                            #endregion Financial Assets
                        }
                        #endregion Property, Plant and Equipment
                    }
                    #endregion Non-Current Assets

                    #region Current Assets
                    /// <summary>
                    /// Current-assets section with two properties, Inventories and FinancialAssets,
                    /// each left out of the output when null. The overall current-assets total does
                    /// not live here: it is TotalCurrAsst on FinancialAssets.OtherCurrentAssets,
                    /// two objects down, so reading it needs null checks on both FinancialAssets
                    /// and OtherCurrentAssets or a NullReferenceException follows. The nested
                    /// FinancialAssetsIAS shares its name with the non-current one above; C# keeps
                    /// them apart by enclosing class, so an unqualified FinancialAssetsIAS inside
                    /// this class means the current one.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {
                        #region Inventories
                        /// <summary>
                        /// Inventory amounts by category with a stored TotalInventories. The class
                        /// adds nothing up: input {"RawMaterials":500} yields RawMaterials 500, the
                        /// six other categories 0 and TotalInventories 0 unless the input or the
                        /// caller supplies it. Because every member is a long, all eight keys are
                        /// written on output even for an untouched instance, so leaving the
                        /// parent's Inventories null, which its Ignore setting then omits, is the
                        /// only way to drop the whole block. TotalInventories is also one of the
                        /// parts named in the TotalCurrAsst formula on OtherCurrentAssetsIAS.
                        /// </summary>
                        public class InventoriesIAS
                        {
                            /// <summary>
                            /// RawMaterials
                            /// </summary>
                            public long RawMaterials { get; set; }

                            /// <summary>
                            /// WorkInProgress
                            /// </summary>
                            public long WorkInProgress { get; set; }

                            /// <summary>
                            /// FinishedGoods
                            /// </summary>
                            public long FinishedGoods { get; set; }

                            /// <summary>
                            /// StockInTrade
                            /// </summary>
                            public long StockInTrade { get; set; }

                            /// <summary>
                            /// StoresSpares
                            /// </summary>
                            public long StoresSpares { get; set; }

                            /// <summary>
                            /// LooseTools
                            /// </summary>
                            public long LooseTools { get; set; }

                            /// <summary>
                            /// Others
                            /// </summary>
                            public long Others { get; set; }

                            /// <summary>
                            /// TotalInventories
                            /// </summary>
                            public long TotalInventories { get; set; }
                        }
                        #endregion Inventories

                        #region Inventories
                        /// <summary>
                        /// Inventories
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }
                        #endregion Inventories

                        #region Financial Assets
                        /// <summary>
                        /// Current financial assets grouping investments, receivables, cash, loans,
                        /// a single OtherFinancialAsst amount, the stored TotalFinancialAsst,
                        /// CurrentTaxAsst and OtherCurrentAssets. Each child object is omitted when
                        /// null, so code that fills TotalFinancialAsst from the children's totals
                        /// must null-check them, since dereferencing a null child throws. Within
                        /// CashEquivalentsIAS the summary formula leaves BankBalanceOther out of
                        /// TotalCashEquivalents: bank 1000, cheques 200, cash 50 and OthersTotal 0
                        /// give 1250 however large BankBalanceOther is. The nested InvestmentsIAS,
                        /// TradeReceivablesIAS and LoansIAS reuse names from the non-current block
                        /// but are separate types.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {
                            #region Investments
                            /// <summary>
                            /// Current investments, mirroring the non-current set but flatter:
                            /// OtherInvestment is a single long rather than a described list, there
                            /// is no OthersTotal, and the closing figure is TotalCurrentInvst
                            /// instead of TotalNonCurrentInvst. Copying between the two blocks
                            /// therefore cannot be a plain member-by-member assignment for those
                            /// members. As elsewhere, Total and TotalCurrentInvst are stored, so
                            /// filling only the component amounts leaves both totals at 0. A
                            /// missing key reads as 0, and every key is written on output, zeros
                            /// included.
                            /// </summary>
                            public class InvestmentsIAS
                            {
                                /// <summary>
                                /// ListedEquities
                                /// </summary>
                                public long ListedEquities { get; set; }

                                /// <summary>
                                /// UnListedEquities
                                /// </summary>
                                public long UnListedEquities { get; set; }

                                /// <summary>
                                /// Total
                                /// </summary>
                                public long Total { get; set; }

                                /// <summary>
                                /// InvstPrfShares
                                /// </summary>
                                public long InvstPrfShares { get; set; }

                                /// <summary>
                                /// InvstGovtTrust
                                /// </summary>
                                public long InvstGovtTrust { get; set; }

                                /// <summary>
                                /// InvstInDebenture
                                /// </summary>
                                public long InvstInDebenture { get; set; }

                                /// <summary>
                                /// InvstInMutualFunds
                                /// </summary>
                                public long InvstInMutualFunds { get; set; }

                                /// <summary>
                                /// InvstInPartnershpFirm
                                /// </summary>
                                public long InvstInPartnershpFirm { get; set; }

                                /// <summary>
                                /// OtherInvestment
                                /// </summary>
                                public long OtherInvestment { get; set; }

                                /// <summary>
                                /// TotalCurrentInvst
                                /// </summary>
                                public long TotalCurrentInvst { get; set; }
                            }
                            #endregion Investments

                            /// <summary>
                            /// Investments
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }

                            #region Trade receivables
                            /// <summary>
                            /// Current trade receivables, member for member the same as the
                            /// non-current TradeReceivablesIAS yet a distinct type, because a
                            /// nested class is identified through its enclosing class. Assigning an
                            /// instance of one to a property of the other type does not compile;
                            /// values move by copying the four longs. The stored
                            /// TotalTradeReceivbls is not checked against its parts, so secured 0,
                            /// unsecured 900 and doubtful 100 must be paired with 1000 by the
                            /// caller, and that total corresponds to the TotalTradeReceivables term
                            /// in the TotalFinancialAsst summary.
                            /// </summary>
                            public class TradeReceivablesIAS
                            {
                                /// <summary>
                                /// SecuredConsGoods (Secured Considered good)
                                /// </summary>
                                public long SecuredConsGoods { get; set; }

                                /// <summary>
                                /// UnSecuredConsGoods (Unsecured Considered good)
                                /// </summary>
                                public long UnSecuredConsGoods { get; set; }

                                /// <summary>
                                /// Doubtful
                                /// </summary>
                                public long Doubtful { get; set; }
                                /// <summary>
                                /// TotalTradeReceivbls
                                /// [SecuredConsGoods + UnSecuredConsGoods + Doubtful]
                                /// </summary>
                                public long TotalTradeReceivbls { get; set; }

                            }
                            #endregion Trade receivables

                            /// <summary>
                            /// TradeReceivables
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }

                            #region Cash and Cash equivalents

                            /// <summary>
                            /// CashEquivalentsIAS
                            /// </summary>
                            public class CashEquivalentsIAS
                            {
                                /// <summary>
                                /// BalancesWithBanks
                                /// </summary>
                                public long BalancesWithBanks { get; set; }

                                /// <summary>
                                /// Cheque and drafts in hand
                                /// </summary>
                                public long ChequeDraftsInHand { get; set; }

                                /// <summary>
                                /// CashonHand
                                /// </summary>
                                public long CashOnHand { get; set; }

                                /// <summary>
                                /// OtherCashDtlsIAS
                                /// </summary>
                                public class OtherCashDtlsIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }

                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// OtherCashDtlsIAS
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherCashDtlsIAS> OtherCashDtls { get; set; }

                                /// <summary>
                                /// OthersTotal
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// TotalCashEquivalents
                                /// [BalancesWithBanks + ChequeDraftsInHand + CashOnHand + OthersTotal]
                                /// </summary>
                                public long TotalCashEquivalents { get; set; }

                                /// <summary>
                                /// BankBalanceOther
                                /// </summary>
                                public long BankBalanceOther { get; set; }

                            }
                            #endregion Cash and Cash equivalents

                            /// <summary>
                            /// CashEquivalents
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }

                            #region Loans
                            /// <summary>
                            /// LoansIAS
                            /// </summary>
                            public class LoansIAS
                            {
                                /// <summary>
                                /// SecurityDepsts
                                /// </summary>
                                public long SecurityDepsts { get; set; }

                                /// <summary>
                                /// LoansRltdParties
                                /// </summary>
                                public long LoansRltdParties { get; set; }

                                /// <summary>
                                /// OtherLoansIAS
                                /// </summary>
                                public class OtherLoansIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }

                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// OtherLoans
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherLoansIAS> OtherLoans { get; set; }

                                /// <summary>
                                /// OthersTotal
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// TotalLoans
                                /// [SecurityDepsts + LoansRltdParties + OthersTotal]
                                /// </summary>
                                public long TotalLoans { get; set; }

                                /// <summary>
                                /// LoansBPPurpose
                                /// </summary>
                                public long LoansBPPurpose { get; set; }

                                /// <summary>
                                /// LoansNotBPPurpose
                                /// </summary>
                                public long LoansNotBPPurpose { get; set; }

                                /// <summary>
                                /// LoansToShrHolders
                                /// </summary>
                                public long LoansToShrHolders { get; set; }

                            }
                            #endregion Loans

                            /// <summary>
                            /// Loans
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }

                            #region Other Current Assets
                            /// <summary>
                            /// Other current assets plus the grand current-assets total.
                            /// TotalOthCurrentAsst and OthersTotal are stored beside
                            /// AdvancOthCapital and the OthersCurrentAssts list rather than derived
                            /// from them. TotalCurrAsst draws on values held elsewhere:
                            /// TotalInventories on CurrentAssetsIAS.Inventories, and
                            /// TotalFinancialAsst and CurrentTaxAsst on the enclosing
                            /// FinancialAssetsIAS. Example: 400 inventories + 1250 financial + 30
                            /// tax + 70 other current gives 1750. Because this object sits below
                            /// FinancialAssets, leaving FinancialAssets or OtherCurrentAssets null
                            /// drops TotalCurrAsst from the output entirely, even when Inventories
                            /// is present.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {
                                /// <summary>
                                /// OthersCurrentAsstsIAS
                                /// </summary>
                                public class OthersCurrentAsstsIAS
                                {
                                    /// <summary>
                                    /// OthersDesc
                                    /// </summary>
                                    public string OthersDesc { get; set; }

                                    /// <summary>
                                    /// OthersAmount
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// AdvancOthCapital
                                /// </summary>
                                public long AdvancOthCapital { get; set; }

                                /// <summary>
                                /// OthersCurrentAssts
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }

                                /// <summary>
                                /// OthersTotal
                                /// </summary>
                                public long OthersTotal { get; set; }

                                /// <summary>
                                /// TotalOthCurrentAsst
                                /// </summary>
                                public long TotalOthCurrentAsst { get; set; }

                                /// <summary>
                                /// TotalCurrAsst
                                /// [TotalInventories + TotalFinancialAsst + CurrentTaxAsst + TotalOthCurrentAsst]
                                /// </summary>
                                public long TotalCurrAsst { get; set; }
                            }
                            #endregion Other Current Assets

                            /// <summary>
                            /// OtherFinancialAssetsIAS
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }

                            /// <summary>
                            /// TotalFinancialAssets
                            /// [TotalInvestments + TotalTradeReceivables + TotalCashEquivalents + TotalLoans + OtherFinancialAssetsIAS]
                            /// </summary>
                            public long TotalFinancialAsst { get; set; }

                            /// <summary>
                            /// CurrentTaxAssets (Net)
                            /// </summary>
                            public long CurrentTaxAsst { get; set; }

                            /// <summary>
                            /// OtherCurrentAssets
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }

                        }
                        #endregion Financial Assets

                        /// <summary>
                        /// FinancialAssets
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }

                    }
                    #endregion Current Assets
                }
                #endregion Assets
            }
            #endregion ITR-6 U-2-3 Schedule BS (Indian AS Balance Sheet)

            #region ITR-6 U-2-3 Schedule-MA (Statement of Manufacturing Account)
            /// <summary>
            /// Manufacturing account joining an opening-side object, a closing-stock object and the
            /// stored CostOfGoodsPrdcd. Neither object property carries NullValueHandling.Ignore,
            /// so under default serializer settings a null OpeningInventory or ClosingStock is
            /// written as an explicit null, unlike most object members in this file, which are
            /// omitted. CostOfGoodsPrdcd is not computed from the two objects, and
            /// TradingAccountJSon.GoodsCostPrdcdFrmMA is a separate property; nothing in these
            /// classes copies one into the other.
            /// </summary>
            public class ManufacturingAccountJSon
            {

                /// <summary>
                /// OpeningInventoryJson
                /// </summary>
                public OpeningInventoryJSon OpeningInventory { get; set; }

                /// <summary>
                /// ClosingInventoryJson
                /// </summary>
                public ClosingStockJSon ClosingStock { get; set; }

                /// <summary>
                /// CostOfGoodsPrdcd
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }

            }
            #endregion ITR-6 U-2-3 Schedule-MA (Statement of Manufacturing Account)

            #region ITR-6 U-2-3 Schedule-OS (Opening Stock)
            /// <summary>
            /// Debit side of the manufacturing account: opening stocks, purchases, direct costs,
            /// indirect wages and factory overheads, each with stored subtotals. The totals nest:
            /// TotalFactoryOverheads sums the five factory items, and TotalDebtsManfctrngAcc
            /// includes that subtotal rather than the five items. It also lists the two opening
            /// stocks directly, not OpngInvntryTotal, so adding both would count opening stock
            /// twice. Example: overheads 10+20+30+40+50 = 150; with raw material 100, work in
            /// progress 50, purchases 1000, direct wages 200, indirect wages 25 and the rest 0, the
            /// debit total is 1525.
            /// </summary>
            public class OpeningInventoryJSon
            {
                /// <summary>
                /// OpngStckRawMat
                /// </summary>
                public long OpngStckRawMat { get; set; }

                /// <summary>
                /// OpngStckWrkinPrgrs
                /// </summary>
                public long OpngStckWrkinPrgrs { get; set; }

                /// <summary>
                /// OpngInvntryTotal
                /// [OpngStckRawMat + OpngStckWrkinPrgrs]
                /// </summary>
                public long OpngInvntryTotal { get; set; }

                /// <summary>
                /// Purchases
                /// </summary>
                public long Purchases { get; set; }

                /// <summary>
                /// DirectWages
                /// </summary>
                public long DirectWages { get; set; }

                /// <summary>
                /// DirectExpenses
                /// </summary>
                public long DirectExpenses { get; set; }

                /// <summary>
                /// CarriageInward
                /// </summary>
                public long CarriageInward { get; set; }

                /// <summary>
                /// PowerAndFuel
                /// </summary>
                public long PowerAndFuel { get; set; }

                /// <summary>
                /// OthDirectExpenses
                /// </summary>
                public long OthDirectExpenses { get; set; }

                /// <summary>
                /// IndirectWages
                /// </summary>
                public long IndirectWages { get; set; }

                /// <summary>
                /// FactoryRentAndRates
                /// </summary>
                public long FactoryRentAndRates { get; set; }

                /// <summary>
                /// FactoryInsurance
                /// </summary>
                public long FactoryInsurance { get; set; }

                /// <summary>
                /// FactoryFuelAndPower
                /// </summary>
                public long FactoryFuelAndPower { get; set; }

                /// <summary>
                /// FactoryGeneralExpenses
                /// </summary>
                public long FactoryGeneralExpenses { get; set; }

                /// <summary>
                /// DeprctnOfFactoryMachinery
                /// </summary>
                public long DeprctnOfFactoryMachinery { get; set; }

                /// <summary>
                /// TotalFactoryOverheads
                /// [FactoryRentAndRates + FactoryInsurance + FactoryFuelAndPower + FactoryGeneralExpenses +DeprctnOfFactoryMachinery]
                /// </summary>
                public long TotalFactoryOverheads { get; set; }

                /// <summary>
                /// TotalDebtsManfctrngAcc
                /// [OpngStckRawMat + OpngStckWrkinPrgrs + Purchases + DirectWages + DirectExpenses + CarriageInward +
                /// PowerAndFuel + OthDirectExpenses + IndirectWages + TotalFactoryOverheads]
                /// </summary>
                public long TotalDebtsManfctrngAcc { get; set; }
            }
            #endregion ITR-6 U-2-3 Schedule-OS (Opening Stock)

            #region ITR-6 U-2-3 Schedule-CS (Closing Stock)
            /// <summary>
            /// Closing raw material and work in progress with their stored sum. Closing values of
            /// 300 and 120 give ClsngStckTotal 420 only when the caller sets it; a missing key
            /// reads as 0. This object is reached through ManufacturingAccountJSon.ClosingStock,
            /// which has no Ignore setting, so an absent instance is serialized as null rather than
            /// left out. Finished goods are not held here: the trading account keeps its own
            /// ClsngStckOfFinishedStcks.
            /// </summary>
            public class ClosingStockJSon
            {
                /// <summary>
                /// ClsngStckRawMaterial
                /// </summary>
                public long ClsngStckRawMaterial { get; set; }

                /// <summary>
                /// ClsngStckWrkInPrgrs
                /// </summary>
                public long ClsngStckWrkInPrgrs { get; set; }

                /// <summary>
                /// ClsngStckTotal
                /// [ClsngStckRawMaterial + ClsngStckWrkInPrgrs]
                /// </summary>
                public long ClsngStckTotal { get; set; }
            }
            #endregion ITR-6 U-2-3 Schedule-CS (Closing Stock)

            #region ITR-6 U-2-3 Schedule-TA (Statement of Trading Account)
            /// <summary>
            /// Trading account with revenue, stock, purchase and direct-cost figures plus gross
            /// profit, all stored values. On the credit side the summary chain runs
            /// SalesGrossReceiptsTotal, then TotRevenueFrmOperations adding
            /// ExciseCustomsVAT.ExciseCustomsVATTotal, then TardingAccTotCred adding
            /// ClsngStckOfFinishedStcks: receipts 5000, duties 0 and closing stock 800 give 5800.
            /// ExciseCustomsVAT is omitted when null, so reading its total needs a null check. The
            /// debit-side DutyTaxPay wraps a different type, ExciseCustomsVATWithCustomJson, under
            /// the same ExciseCustomsVAT key name, so code written against one type cannot take the
            /// other.
            /// </summary>
            public class TradingAccountJSon
            {
                #region Sales of goods
                /// <summary>
                /// SaleOfGoods
                /// </summary>
                public long SaleOfGoods { get; set; }
                #endregion Sales of goods

                #region Sales of services
                /// <summary>
                /// SaleOfServices
                /// </summary>
                public long SaleOfServices { get; set; }
                #endregion Sales of services

                #region Other Operating Revenue
                /// <summary>
                /// OtherOperatingRevenueDtlsJson
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    /// <summary>
                    /// OperatingRevenueName
                    /// </summary>
                    public string OperatingRevenueName { get; set; }

                    /// <summary>
                    /// OperatingRevenueAmt
                    /// </summary>
                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// OtherOperatingRevenueDtlsJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                /// <summary>
                /// OperatingRevenueTotal
                /// </summary>
                public long OperatingRevenueTotal { get; set; }

                /// <summary>
                /// SalesGrossReceiptsTotal
                /// (SaleOfGoods + SaleOfServices + OthOperatingRevenue)
                /// </summary>
                public long SalesGrossReceiptsTotal { get; set; }

                /// <summary>
                /// Gross receipt in relation to profession referred to in section 44AA (profession related receipts)
                /// </summary>
                public long GrossRcptFromProfession { get; set; }
                #endregion Other Operating Revenue

                #region Excise/Customs/VAT collected
                /// <summary>
                /// ExciseCustomsVATJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                #endregion Excise/Customs/VAT collected

                /// <summary>
                /// TotRevenueFrmOperations
                /// [SalesGrossReceiptsTotal + ExciseCustomsVAT.ExciseCustomsVATTotal]
                /// </summary>
                public long TotRevenueFrmOperations { get; set; }

                #region Closing Stock
                /// <summary>
                /// Closing stock of Finished stocks, work-in-progress and stock-in-trade
                /// </summary>
                public long ClsngStckOfFinishedStcks { get; set; }
                #endregion Closing Stock

                /// <summary>
                /// TardingAccTotCred
                /// (TotRevenueFrmOperations + ClsngStckOfFinishedStcks)
                /// </summary>
                public long TardingAccTotCred { get; set; }

                #region Opening Stock
                /// <summary>
                /// Opening stock of Finished stocks, work-in-progress and stock-in-trade
                /// </summary>
                public long OpngStckOfFinishedStcks { get; set; }
                #endregion Opening Stock

                #region Purchases
                /// <summary>
                /// Purchases
                /// </summary>
                public long Purchases { get; set; }
                #endregion Purchases

                #region Direct expenses
                /// <summary>
                /// DirectExpenses
                /// </summary>
                public long DirectExpenses { get; set; }

                /// <summary>
                /// Carriage Inwards
                /// </summary>
                public long CarriageInward { get; set; }

                /// <summary>
                /// Power and Fuel
                /// </summary>
                public long PowerAndFuel { get; set; }

                /// <summary>
                /// TotOthDirectExpenses
                /// </summary>
                public long TotOthDirectExpenses { get; set; }

                /// <summary>
                /// OtherDirectExpensesJson
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    /// <summary>
                    /// NatureOfDirectExpense
                    /// </summary>
                    public string NatureOfDirectExpense { get; set; }

                    /// <summary>
                    /// Amount
                    /// </summary>
                    public long Amount { get; set; }
                }

                /// <summary>
                /// OtherDirectExpensesJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                /// <summary>
                /// Duty or tax, paid or payable, as the case may be, in respect of any goods, services or other items in relation to profession
                /// </summary>
                public class DutyTaxPayJSon
                {
                    /// <summary>
                    /// ExciseCustomsVATWithCustomJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJSon.ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }

                /// <summary>
                /// DutyTaxPay
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }
                #endregion Direct expenses

                /// <summary>
                /// GoodsCostPrdcdFrmMA
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }

                /// <summary>
                /// Gross profit from business or profession
                /// </summary>
                public long GrossProfitFrmBusProf { get; set; }

                #region Intraday trading of shares on which STT is payable under section 98 of the Finance Act, 2004
                /// <summary>
                /// IntradayTradingTurnOver
                /// </summary>
                public long IntradayTradingTurnOver { get; set; }

                /// <summary>
                /// IntradayTradingIncome
                /// </summary>
                public long IntradayTradingIncome { get; set; }
                #endregion Intraday trading of shares on which STT is payable under section 98 of the Finance Act, 2004

            }
            #endregion ITR-6 U-2-3 Schedule-TA (Statement of Trading Account)

            #region ITR-6 U-2-3 Schedule-PART A-PL (PROFIT AND LOSS ACCOUNT)
            /// <summary>
            /// Profit and loss schedule. CreditsToPL carries the gross profit taken from the
            /// trading account, other income and TotCreditsToPL; DebitsToPL holds DebitPlAcnt,
            /// whose expense lines lead to the stored PBIDTA and PBT, and TaxProvAppr; both are
            /// omitted when null. The remaining members cover 44AE business natures, goods carriage
            /// rows with TotalNumOfMonths and two presumptive totals, and no-books-of-account
            /// figures kept both per section and as one aggregate. No total here is derived from
            /// its list, and every list is omitted when null but written as [] when empty.
            /// </summary>
            public class PARTA_PLJSon
            {
                /// <summary>
                /// CreditsToPL
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }

                /// <summary>
                /// DebitsToPL
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }

                /// <summary>
                /// NatOfBus44AEJson
                /// </summary>
                public class NatOfBus44AEJson
                {
                    /// <summary>
                    /// Free-text business name for one 44AE nature entry, with no length or format
                    /// rule applied by the type. As a string without NullValueHandling.Ignore it is
                    /// written as null when unset under default settings, even though the list
                    /// holding these entries is omitted when null. The JSON key is NameOfBusiness,
                    /// taken from the property name since no JsonProperty name override is set.
                    /// </summary>
                    public string NameOfBusiness { get; set; }
                    /// <summary>
                    /// CodeAE is kept as a string, so the text read is written back exactly as
                    /// given, including any leading zeros or spaces, and no check ties it to any
                    /// code list; an unset value is written as null, and renaming the property
                    /// renames the key.
                    /// </summary>
                    public string CodeAE { get; set; }
                    /// <summary>
                    /// Description accompanying CodeAE in the same entry; like the other two
                    /// members it is optional text that the type neither validates nor trims, and
                    /// duplicate entries in NatOfBus44AE are kept as separate rows rather than
                    /// merged.
                    /// </summary>
                    public string Description { get; set; }
                }

                /// <summary>
                /// NatOfBus44AEJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<NatOfBus44AEJson> NatOfBus44AE { get; set; }

                /// <summary>
                /// GoodsDtls44AEJson
                /// </summary>
                public class GoodsDtlsUs44AEJson
                {
                    /// <summary>
                    /// Registration number of the goods carriage for this row, stored as text with
                    /// no format check; two rows with the same number are kept as two list entries,
                    /// and nothing here merges them or rejects the duplicate. The class name never
                    /// appears in the JSON; rows appear as objects inside the GoodsDtlsUs44AE
                    /// array, which is omitted when null.
                    /// </summary>
                    public string RegNumberGoodsCarriage { get; set; }
                    /// <summary>
                    /// Any string is accepted for OwnedLeasedHiredFlag; the type does not restrict
                    /// it to a fixed set of values, so a misspelt or differently cased value passes
                    /// through reading and writing unchanged, and an unset one is written as null
                    /// under default settings.
                    /// </summary>
                    public string OwnedLeasedHiredFlag { get; set; }
                    /// <summary>
                    /// TonnageCapacity is a whole-number long: a key missing from the input leaves
                    /// it at 0, which is indistinguishable on output from an explicitly entered 0,
                    /// and because null strings are also written, every serialized row carries all
                    /// five keys.
                    /// </summary>
                    public long TonnageCapacity { get; set; }
                    /// <summary>
                    /// HoldingPeriod is stored per row as a long; the parent's TotalNumOfMonths is
                    /// a separate stored value that this class neither reads nor updates, so
                    /// editing a row leaves that total unchanged.
                    /// </summary>
                    public long HoldingPeriod { get; set; }
                    /// <summary>
                    /// PresumptiveIncome for this row alone; TotalPrsumptvIncUs44EGoods and
                    /// TotalPrsumptvIncUs44E on PARTA_PLJSon are stored independently, so rows of
                    /// 10000 and 7500 do not by themselves produce any total, and adding, removing
                    /// or editing a row leaves both totals as they were.
                    /// </summary>
                    public long PresumptiveIncome { get; set; }
                }

                /// <summary>
                /// GoodsDtls44AEJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }

                /// <summary>
                /// TotalNumOfMonths
                /// </summary>
                public long TotalNumOfMonths { get; set; }

                /// <summary>
                /// TotalPrsumptvIncUs44EGoods
                /// </summary>
                public long TotalPrsumptvIncUs44EGoods { get; set; }

                /// <summary>
                ///TotalPrsumptvIncUs44E
                /// </summary>
                public long TotalPrsumptvIncUs44E { get; set; }

                #region Profit and loss account of Persons required to maintain book of account as per section 44AA
                /// <summary>
                /// NoBooksOfAccPLDetails
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    /// <summary>
                    /// Section
                    /// </summary>
                    public string Section { get; set; }

                    /// <summary>
                    /// GrossReceipt
                    /// </summary>
                    public long GrossReceipt { get; set; }

                    /// <summary>
                    /// NetProfit
                    /// </summary>
                    public long NetProfit { get; set; }
                }

                /// <summary>
                /// NoBooksOfAccPLDetails
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }

                /// <summary>
                /// NoBooksOfAccPLJson
                /// </summary>
                public class NoBooksOfAccPLJson
                {
                    /// <summary>
                    /// GrossReceipt
                    /// </summary>
                    public long GrossReceipt { get; set; }

                    /// <summary>
                    /// NetProfit
                    /// </summary>
                    public long NetProfit { get; set; }
                }

                /// <summary>
                /// Aggregate gross receipt and net profit for the no-books case, held beside the
                /// per-section NoBooksOfAccPLDetails list but never computed from it: rows of
                /// 50000/4000 and 30000/2500 leave this object's values as whatever the caller
                /// sets. Unlike the list above it, this property has no NullValueHandling.Ignore,
                /// so under default settings an unset instance is written as NoBooksOfAccPL: null
                /// instead of being left out.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                #endregion Profit and loss account of Persons required to maintain book of account as per section 44AA
            }
            #endregion ITR-6 U-2-3 Schedule-PART A-PL (PROFIT AND LOSS ACCOUNT)

            #region Credits to Profit and Loss Account
            /// <summary>
            /// CreditsToPLJSon
            /// </summary>
            public class CreditsToPLJSon
            {
                #region Gross profit derived from the Trading Account
                /// <summary>
                /// GrossProfitTrnsfFrmTrdAcc
                /// </summary>
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                #endregion Gross profit derived from the Trading Account

                #region Other Income
                /// <summary>
                /// OthIncomeJSon
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }
                #endregion Other Income

                /// <summary>
                /// TotCreditsToPL
                /// </summary>
                public long TotCreditsToPL { get; set; }
            }
            #endregion Credits to Profit and Loss Account

            #region Other Income
            /// <summary>
            /// OthIncomeJSon
            /// </summary>
            public class OthIncomeJSon
            {
                /// <summary>
                /// RentInc
                /// </summary>
                public long RentInc { get; set; }

                /// <summary>
                /// Comissions
                /// </summary>
                public long Comissions { get; set; }

                /// <summary>
                /// Dividends
                /// </summary>
                public long Dividends { get; set; }

                /// <summary>
                /// InterestInc
                /// </summary>
                public long InterestInc { get; set; }

                /// <summary>
                /// ProfitOnSaleFixedAsset
                /// </summary>
                public long ProfitOnSaleFixedAsset { get; set; }

                /// <summary>
                /// ProfitOnInvChrSTT
                /// </summary>
                public long ProfitOnInvChrSTT { get; set; }

                /// <summary>
                /// ProfitOnOthInv
                /// </summary>
                public long ProfitOnOthInv { get; set; }

                /// <summary>
                /// ProfitOnCurrFluct
                /// </summary>
                public long ProfitOnCurrFluct { get; set; }

                /// <summary>
                /// ProfitOnCnvInvntryToCapAsst
                /// </summary>
                public long ProfitOnCnvInvntryToCapAsst { get; set; }

                /// <summary>
                /// ProfitOnAgriIncome
                /// </summary>
                public long ProfitOnAgriIncome { get; set; }

                /// <summary>
                /// OtherIncDtlsJson
                /// </summary>
                public class OtherIncDtlsJson
                {
                    /// <summary>
                    /// NatureOfIncome
                    /// </summary>
                    public string NatureOfIncome { get; set; }

                    /// <summary>
                    /// Amount
                    /// </summary>
                    public long Amount { get; set; }
                }

                /// <summary>
                /// OtherIncDtlsJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                /// <summary>
                /// MiscOthIncome
                /// </summary>
                public long MiscOthIncome { get; set; }

                /// <summary>
                /// TotOthIncome
                /// </summary>
                public long TotOthIncome { get; set; }
            }
            #endregion Other Income

            #region Debits to Profit and Loss Account
            /// <summary>
            /// DebitsToPLJSon
            /// </summary>
            public class DebitsToPLJSon
            {
                /// <summary>
                /// DebitPlAcntJSon
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { get; set; }

                /// <summary>
                /// Provision for current tax
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { get; set; }
            }

            /// <summary>
            /// DebitPlAcntJSon
            /// </summary>
            public partial class DebitPlAcntJSon
            {
                #region Cost/Expenses debited to Profit and Loss Account
                /// <summary>
                /// Freight
                /// </summary>
                public long Freight { get; set; }

                /// <summary>
                /// ConsumptionOfStores
                /// </summary>
                public long ConsumptionOfStores { get; set; }

                /// <summary>
                /// Power and Fuel
                /// </summary>
                public long PowerFuel { get; set; }

                /// <summary>
                /// RentExpdr
                /// </summary>
                public long RentExpdr { get; set; }

                /// <summary>
                /// Repairs to Building
                /// </summary>
                public long RepairsBldg { get; set; }

                /// <summary>
                /// RepairMach
                /// </summary>
                public long RepairMach { get; set; }

                /// <summary>
                ///EmployeeComp
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.EmployeeCompJSon EmployeeComp { get; set; }

                /// <summary>
                /// Insurances
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.InsurancesJSon Insurances { get; set; }

                /// <summary>
                /// StaffWelfareExp
                /// </summary>
                public long StaffWelfareExp { get; set; }
                #endregion Cost/Expenses debited to Profit and Loss Account

                #region Expenditure on sales promotion
                /// <summary>
                /// Entertainment
                /// </summary>
                public long Entertainment { get; set; }

                /// <summary>
                /// Hospitality
                /// </summary>
                public long Hospitality { get; set; }

                /// <summary>
                /// Conference
                /// </summary>
                public long Conference { get; set; }

                /// <summary>
                /// SalePromoExp
                /// </summary>
                public long SalePromoExp { get; set; }

                /// <summary>
                /// Advertisement
                /// </summary>
                public long Advertisement { get; set; }

                /// <summary>
                /// Commission
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }

                /// <summary>
                /// Royality
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.RoyalityDtlsJSon RoyalityDtls { get; set; }

                /// <summary>
                /// ProfessionalConstDtls
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }

                /// <summary>
                /// HotelBoardLodge
                /// </summary>
                public long HotelBoardLodge { get; set; }

                /// <summary>
                /// TravelExp
                /// </summary>
                public long TravelExp { get; set; }

                /// <summary>
                /// ForeignTravelexp
                /// </summary>
                public long ForeignTravelExp { get; set; }

                /// <summary>
                /// ConveyanceExp
                /// </summary>
                public long ConveyanceExp { get; set; }

                /// <summary>
                /// TelephoneExp
                /// </summary>
                public long TelephoneExp { get; set; }

                /// <summary>
                /// GuestHouseExp
                /// </summary>
                public long GuestHouseExp { get; set; }

                /// <summary>
                /// ClubExp
                /// </summary>
                public long ClubExp { get; set; }

                /// <summary>
                /// FestivalCelebExp
                /// </summary>
                public long FestivalCelebExp { get; set; }

                /// <summary>
                /// Scholarship
                /// </summary>
                public long Scholarship { get; set; }

                /// <summary>
                /// Gift
                /// </summary>
                public long Gift { get; set; }

                /// <summary>
                /// Donation
                /// </summary>
                public long Donation { get; set; }
                #endregion Expenditure on sales promotion

                /// <summary>
                /// RatesTaxesPaysJSon
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.RatesTaxesPaysJSon RatesTaxesPays { get; set; }

                /// <summary>
                /// AuditFee
                /// </summary>
                public long AuditFee { get; set; }

                #region Other Expenses
                /// <summary>
                /// Other Expense Details
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    /// <summary>
                    /// ExpenseNature
                    /// </summary>
                    public string ExpenseNature { get; set; }

                    /// <summary>
                    /// Amount
                    /// </summary>
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Other Expense Details
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                /// <summary>
                /// Other Expenses
                /// </summary>
                public long OtherExpenses { get; set; }
                #endregion Other Expenses

                #region Provision for bad and doubtful debts
                public partial class BadDebtDtlsJSon
                {
                    public partial class BadDebtAmtDtlsJson
                    {
                        /// <summary>
                        /// PAN for one bad-debt entry, stored as plain text with no format or
                        /// length check. The enclosing BadDebtDtlsJSon keeps BadDebtAmtDtlsTotal,
                        /// OthersPANNotAvlblDtlTotal, OthersAmtLt1Lakh and BadDebt as stored
                        /// numbers, and DebitPlAcntJSon.ProvForBadDoubtDebt is another stored
                        /// figure, so none of them changes when entries are added to or removed
                        /// from BadDebtAmtDtls.
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// Aadhaar for the same entry; the two identifiers are independent strings,
                        /// so an entry may carry either, both or neither, and the type does not
                        /// require one of them. Neither has NullValueHandling.Ignore, so an unset
                        /// identifier is written as an explicit null under default settings.
                        /// </summary>
                        public string Aadhaar { get; set; }
                    }

                    /// <summary>
                    /// BadDebtAmtDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                    /// <summary>
                    /// BadDebtAmtDtlsTotal
                    /// </summary>
                    public long BadDebtAmtDtlsTotal { get; set; }

                    #region Others
                    /// <summary>
                    /// OthersPANNotAvlblDtlJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                    /// <summary>
                    /// OthersPANNotAvlblDtlTotal
                    /// </summary>
                    public long OthersPANNotAvlblDtlTotal { get; set; }
                    #endregion Others

                    /// <summary>
                    /// Others(Amount is less than Rs. 1,00,000/-)
                    /// </summary>
                    public long OthersAmtLt1Lakh { get; set; }

                    /// <summary>
                    /// BadDebt
                    /// </summary>
                    public long BadDebt { get; set; }
                }
                #endregion Provision for bad and doubtful debts

                /// <summary>
                /// BadDebtDtls
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }

                /// <summary>
                /// Provision for bad and doubtful debts
                /// </summary>
                public long ProvForBadDoubtDebt { get; set; }

                #region Other Provision
                /// <summary>
                /// OthProvisionsExpdr
                /// </summary>
                public long OthProvisionsExpdr { get; set; }
                #endregion Other Provision

                /// <summary>
                /// PBIDTA
                /// </summary>
                public long PBIDTA { get; set; }

                /// <summary>
                /// InterestExpdrtDtlsJSon
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }

                /// <summary>
                /// Depreciation and amortisation expenses
                /// </summary>
                public long DepreciationAmort { get; set; }

                /// <summary>
                /// PBT
                /// </summary>
                public long PBT { get; set; }
            }
            #endregion Debits to Profit and Loss Account
        }
    }
}
