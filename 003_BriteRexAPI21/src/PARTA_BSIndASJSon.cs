/*
 * Declares the JSON shape of a balance sheet as nested classes that Newtonsoft.Json maps to and
 * from text. The first tree sits under ITRJSon and runs from AssetsJSon down to fixed assets,
 * investments, loans, receivables, inventories and cash. The second sits under PARTA_BSIndASJSon
 * and holds equity, liabilities and a property-plant-equipment branch. The types have no
 * behaviour: a caller builds the graph and sets the amounts before serializing, or the serializer
 * fills the graph from JSON. Amounts are long and always written, so an unset one appears as 0;
 * reference members marked NullValueHandling.Ignore drop out when null, and unmarked ones are
 * written as null.
 */
using Newtonsoft.Json;
using System.Runtime.CompilerServices;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Top of the ITRJSon asset tree; both branches carry NullValueHandling.Ignore, so an
            /// instance with neither set serializes as an empty object.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.NonCurrAssetsJSon NonCurrAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.CurrentAssetsJSon CurrentAssets { get; set; }
            }

            /// <summary>
            /// Mixes optional sub-objects with two plain amounts; a new instance serializes to just
            /// NetDeferredTaxAssets 0 and TotNonCurrAssets 0, because its four null branches are
            /// dropped.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.FixedAssetJSon FixedAsset { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }

                /// <summary>
                /// A long has no null state, so this key is present in every output, and reading
                /// JSON that lacks it leaves the value at 0.
                /// </summary>
                public long NetDeferredTaxAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }

                /// <summary>
                /// Auto-property holding whatever the caller sets; no code in this class adds the
                /// branches above into it, so any agreement with them rests on the caller.
                /// </summary>
                public long TotNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Splits fixed assets into a tangible and an intangible object, each dropped when
            /// null, plus three flat amounts that are always written.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.TangibleJSon Tangible { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.InTangibleJSon InTangible { get; set; }

                public long CapWrkProg { get; set; }

                public long IntangibleAssetUnDev { get; set; }

                public long TotFixedAsset { get; set; }
            }

            /// <summary>
            /// Four independent amounts; the class enforces no relation between GrossBlock,
            /// Depreciation, ImpairmentLosses and NetBlock, and each is written even when 0.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                public long ImpairmentLosses { get; set; }

                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Same shape as TangibleJSon except Amortization stands where Depreciation does, so
            /// the two emit different keys for that one member and cannot be swapped.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }

                public long Amortization { get; set; }

                public long ImpairmentLosses { get; set; }

                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Only EquityInstruments can be left out of the output; the other eight members are
            /// longs and are always emitted.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {
                public long InvInProperty { get; set; }

                /// <summary>
                /// Typed EquityInstrumentsJSon, whereas the current-asset counterpart uses
                /// Equityinstruments1JSon; the shapes match, but neither type is assignable to the
                /// other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.EquityInstrumentsJSon EquityInstruments { get; set; }

                public long PreferenceShares { get; set; }

                public long GovtOrTrustSecurities { get; set; }

                public long DebenturesOrBonds { get; set; }

                public long MutualFunds { get; set; }

                public long InvstmntInPrtnrShipFirm { get; set; }

                public long OtherInvstmnts { get; set; }

                public long TotNonCurrInvstmnts { get; set; }
            }

            /// <summary>
            /// Total is stored beside the two parts, not computed: setting ListedEquities 300 and
            /// UnListedEquities 200 leaves Total at 0 until a caller sets it to 500.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }

                public long UnListedEquities { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// Four amounts and a stored total come first; the detail object LTLoanAdvDtls is the
            /// only member dropped from output when null.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public long CapitalAdv { get; set; }

                public long SecurityDeposits { get; set; }

                public long LoanAdvRelatedParties { get; set; }

                public long OthLoanAdv { get; set; }

                public long TotLTLoanAdv { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// Has the same members as STLoanAdvDtlsJSon, yet the two stay distinct types, so
            /// moving a value between the long-term and short-term branches means copying fields.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }

                public long NotForBusOrProf { get; set; }

                public long ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// Total and NonCurrAssetUs2_22 sit at this level, while the receivables object nests
            /// its own total; moving a member between levels moves its key in the JSON.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.LTTradeReceivablesJSon LTTradeReceivables { get; set; }

                public long Others { get; set; }

                public long Total { get; set; }

                public long NonCurrAssetUs2_22 { get; set; }
            }

            /// <summary>
            /// TotOthNonCurrAssets lives on this receivables object rather than on its parent, so
            /// it serializes inside the LTTradeReceivables key.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }

                public long Unsecured { get; set; }

                public long Doubtful { get; set; }

                public long TotOthNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Five optional sub-objects and two always-written amounts; with only OtherCurrAssets
            /// set to 40, the output holds OtherCurrAssets 40 and TotCurrAssets 0 and nothing else.
            /// </summary>
            public class CurrentAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.CurrInvstmntsJSon CurrInvstmnts { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.InventoriesJSon Inventories { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.TradeReceivablesJSon TradeReceivables { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.CashNCashEquivalentsJSon CashNCashEquivalents { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }

                public long OtherCurrAssets { get; set; }

                public long TotCurrAssets { get; set; }
            }

            /// <summary>
            /// Mirrors NonCurrInvstmntsJSon without InvInProperty, ending in its own stored total
            /// TotCurrInvstmnts.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                /// <summary>
                /// The property keeps the name EquityInstruments, so its JSON key matches the
                /// non-current tree even though its type differs.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.Equityinstruments1JSon EquityInstruments { get; set; }

                public long PreferenceShares { get; set; }

                public long GovtOrTrustSecurities { get; set; }

                public long DebenturesOrBonds { get; set; }

                public long MutualFunds { get; set; }

                public long InvstmntInPrtnrShipFirm { get; set; }

                public long OtherInvstmnts { get; set; }

                public long TotCurrInvstmnts { get; set; }
            }

            /// <summary>
            /// Same members and the same unchecked Total as EquityInstrumentsJSon.
            /// </summary>
            public class Equityinstruments1JSon
            {
                public long ListedEquities { get; set; }

                public long UnListedEquities { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// Seven category amounts and a total, all longs, so every key is written even when a
            /// business holds none of that category.
            /// </summary>
            public class InventoriesJSon
            {
                public long RawMatl { get; set; }

                public long WorkInProgress { get; set; }

                public long FinOrTradGood { get; set; }

                public long StkInTrade { get; set; }

                public long StoresConsumables { get; set; }

                public long LooseTools { get; set; }

                public long Others { get; set; }

                /// <summary>
                /// Property names are the JSON keys under the default resolver, so this spelling
                /// must be kept to read and write the same documents.
                /// </summary>
                public long TotInventries { get; set; }
            }

            /// <summary>
            /// Three amounts; TotalTradeReceivables is stored independently of OSMoreThanSixMonths
            /// and Others.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }

                public long Others { get; set; }

                public long TotalTradeReceivables { get; set; }
            }

            /// <summary>
            /// Four cash amounts and their stored total, all always written.
            /// </summary>
            public class CashNCashEquivalentsJSon
            {
                public long BalWithBanks { get; set; }

                public long ChequesDrafts { get; set; }

                public long CashInHand { get; set; }

                public long Others { get; set; }

                public long TotCashNCashEquivalents { get; set; }
            }

            /// <summary>
            /// Despite its name, this holds a breakdown: two amounts, the stored total
            /// TotShrtTermLoans and an optional detail object.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public long LoanAdv { get; set; }

                public long Others { get; set; }

                public long TotShrtTermLoans { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// Detail split for short-term loans, written only when the parent's STLoanAdvDtls is
            /// set.
            /// </summary>
            public class STLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }

                public long NotForBusOrProf { get; set; }

                public long ShareHolderUs2_22 { get; set; }
            }

            public partial class PARTA_BSIndASJSon
            {
                /// <summary>
                /// Unlike most reference members in the ITRJSon classes, this one and Assets have
                /// no NullValueHandling attribute, so a new instance serializes with
                /// EquityAndLiablities null, Assets null and TotalAssets 0.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }

                public AssetsIAS Assets { get; set; }

                /// <summary>
                /// Written at the root beside both branches; its value is whatever the caller
                /// stores.
                /// </summary>
                public long TotalAssets { get; set; }

                /// <summary>
                /// Equity and Liabilities are written even when null, so a reader of the JSON sees
                /// explicit nulls rather than missing keys.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }

                    public LiabilitiesIAS Liabilities { get; set; }

                    public class EquityIAS
                    {
                        /// <summary>
                        /// Both members lack the Ignore attribute and appear as null when unset.
                        /// </summary>
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }

                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        /// <summary>
                        /// Four share-capital amounts, each written as given with no check between
                        /// them.
                        /// </summary>
                        public class EquityShareCapitalIAS
                        {
                            public long Authorised { get; set; }

                            public long IssuedSubsPaidUp { get; set; }

                            public long SubscribedNotFullyPaid { get; set; }

                            public long TotShareCapital { get; set; }
                        }

                        /// <summary>
                        /// Holds named reserves, retained earnings, a free-form list of other
                        /// reserves and several stored totals.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public long CapRedempResr { get; set; }

                            public long DebunRedResr { get; set; }

                            public long ShareOptOSAmount { get; set; }

                            /// <summary>
                            /// A null list is dropped, but an empty list is written as []; each
                            /// entry is a description and amount pair.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public System.Collections.Generic.List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }

                            /// <summary>
                            /// Not derived from OtherResrvDtls: two entries of 100 and 250 leave
                            /// this at 0 until a caller stores 350.
                            /// </summary>
                            public long OthersTotal { get; set; }

                            public long TotalOtherResrv { get; set; }

                            public long RetainedEarngs { get; set; }

                            /// <summary>
                            /// Another stored total; nothing here adds TotalOtherResrv and
                            /// RetainedEarngs into it.
                            /// </summary>
                            public long TotResrNRetEar { get; set; }

                            /// <summary>
                            /// Item type for OtherResrvDtls; OthersDesc has no attribute, so an
                            /// entry without a description writes OthersDesc as null.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }

                                public long OthersAmount { get; set; }
                            }

                            /// <summary>
                            /// Declared after the nested item class but still a member of
                            /// OtherEquityReservIAS, so the JSON places TotalEquity inside
                            /// OtherEquityReserv rather than directly under Equity.
                            /// </summary>
                            public long TotalEquity { get; set; }
                        }
                    }

                    /// <summary>
                    /// Both branches are dropped when null, unlike the parent's Equity and
                    /// Liabilities, which are always written.
                    /// </summary>
                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        /// <summary>
                        /// Its three sub-objects have no attribute and are each written as null
                        /// when unset; DefrdTaxCurrLiabilites and TotalNonCurrLiab are always
                        /// written.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }

                            public ProvisionsIAS Provisions { get; set; }

                            public long DefrdTaxCurrLiabilites { get; set; }

                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }

                            public long TotalNonCurrLiab { get; set; }

                            /// <summary>
                            /// Holds an employee-benefit amount, a list of other provisions
                            /// summarised by OthersTotal and a grand total; none of these is
                            /// computed here.
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; }

                                /// <summary>
                                /// Dropped when null, and written as [] when empty.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersProvisionsJson> OthersProvisions { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalProvisions { get; set; }

                                /// <summary>
                                /// One described provision; a missing description is written as
                                /// null.
                                /// </summary>
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Two nested objects that are written as null when unset, and nine
                            /// amounts; TradePayables and OtherFinancialLiab follow
                            /// TotalLTBorrowings as separate keys at the same level.
                            /// </summary>
                            public class FinancialLiabilitiesIAS
                            {
                                public BondsDebenturesIAS BondsDebentures { get; set; }

                                public TermLoansIAS TermLoans { get; set; }

                                public long DeferredPymtLiabilities { get; set; }

                                public long Deposits { get; set; }

                                public long LoansReltdParties { get; set; }

                                public long LongTermMaturities { get; set; }

                                public long LiabilityComp { get; set; }

                                public long OtherLoans { get; set; }

                                public long TotalLTBorrowings { get; set; }

                                public long TradePayables { get; set; }

                                public long OtherFinancialLiab { get; set; }

                                /// <summary>
                                /// Total is a third stored amount: ForeignCurrency 1000 and Rupee
                                /// 4000 leave it at 0 unless the caller sets 5000.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public long ForeignCurrency { get; set; }

                                    public long Rupee { get; set; }

                                    public long Total { get; set; }
                                }

                                /// <summary>
                                /// Foreign-currency term loans are a flat amount, while rupee loans
                                /// nest one level deeper in RupeeLoans, which is written as null if
                                /// unset.
                                /// </summary>
                                public class TermLoansIAS
                                {
                                    public long ForeignCurrency { get; set; }

                                    public RupeeLoansIAS RupeeLoans { get; set; }

                                    public long TotalTermLoans { get; set; }

                                    /// <summary>
                                    /// Bank and other sources with their stored Total.
                                    /// </summary>
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; }

                                        public long FromOthers { get; set; }

                                        public long Total { get; set; }
                                    }
                                }
                            }

                            /// <summary>
                            /// Advances plus a list of described amounts, with OthersTotal and
                            /// TotalOthNonCurrLiab stored beside the list.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {
                                public long Advances { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalOthNonCurrLiab { get; set; }

                                /// <summary>
                                /// List entry; same members as the other description-amount item
                                /// classes but a separate type.
                                /// </summary>
                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }
                        }

                        /// <summary>
                        /// All four sub-objects are dropped when null, while four amounts are
                        /// always written.
                        /// </summary>
                        public class CurrentLiabilitiesIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }

                            /// <summary>
                            /// Property names double as JSON keys, so renaming this or any sibling
                            /// changes the documents read and written.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }

                            public long CurrTaxLiabilities { get; set; }

                            public long TotalCurrentLiab { get; set; }

                            /// <summary>
                            /// Declared in CurrentLiabilitiesIAS, so the JSON carries
                            /// TotalEquityLiab inside CurrentLiabilities, not at the root or
                            /// directly under EquityAndLiablities.
                            /// </summary>
                            public long TotalEquityLiab { get; set; }

                            /// <summary>
                            /// Loans repayable on demand nest in an optional object with their own
                            /// total; other borrowings form a list summarised by OthersTotal, and
                            /// TradePayables is a sibling key.
                            /// </summary>
                            public class FinancialLiabBorrowingsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }

                                public long LoansFrmRelatedParties { get; set; }

                                public long Deposits { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalBorrowings { get; set; }

                                public long TradePayables { get; set; }

                                /// <summary>
                                /// List entry for BrwngOtherLoans; a null OthersDesc is written as
                                /// null.
                                /// </summary>
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// TotLoansRepaybleOnDemand is stored, not summed from FromBanks
                                /// and FrmOtherParties.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }

                                    public long FrmOtherParties { get; set; }

                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                            }

                            /// <summary>
                            /// Seven named amounts, a list of other payables with its OthersTotal,
                            /// and the stored TotOthFinancialLiab.
                            /// </summary>
                            public class OthFinancialLiabilitiesIAS
                            {
                                public long CurrMatOnLTDebt { get; set; }

                                public long CurrMatFinanceOblg { get; set; }

                                public long AccrInterest { get; set; }

                                public long UnpaidDividend { get; set; }

                                public long AppMonyRecvdAllotSecurities { get; set; }

                                public long UnpaidMatDeposits { get; set; }

                                public long UnpaidMatureDebenture { get; set; }

                                /// <summary>
                                /// Omitted when null; each item pairs a description with an amount.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthPayablesIAS> OthPayables { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotOthFinancialLiab { get; set; }

                                public class OthPayablesIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Carries two separate lists: OtherAdvance with OthersAdvTotal and
                            /// Others with OthersTotal. Each list is dropped when null, and each
                            /// total is independent of its list.
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {
                                public long RevenueRecvdAdvance { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OtherAdvanceIAS> OtherAdvance { get; set; }

                                public long OthersAdvTotal { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersIAS> Others { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalOthCurrLiab { get; set; }

                                /// <summary>
                                /// Same members as OtherAdvanceIAS but a distinct type, so items
                                /// cannot move between the two lists without copying.
                                /// </summary>
                                public class OthersIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// Entry type for the OtherAdvance list.
                                /// </summary>
                                public class OtherAdvanceIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Current counterpart of ProvisionsIAS with different key names
                            /// (ProvosionEmpBenft, TotalProvosions), so the two cannot share one
                            /// class without changing the JSON.
                            /// </summary>
                            public class ProvosionsIAS
                            {
                                public long ProvosionEmpBenft { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public System.Collections.Generic.List<OthersProvisionsIAS> OthersProvisions { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalProvosions { get; set; }

                                /// <summary>
                                /// Entry type for the current OthersProvisions list.
                                /// </summary>
                                public class OthersProvisionsIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }
                        }
                    }
                }

                public partial class AssetsIAS
                {
                    /// <summary>
                    /// Omitted when null, like CurrentAssets below, so an AssetsIAS with neither
                    /// set serializes as an empty object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }

                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// Dropped from the output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        public partial class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Plant and equipment use GrossBlock, Depreciation, ImpairmentLosses
                            /// and NetBlock, the same key names as TangibleJSon; the other asset
                            /// groups follow in this class under prefixed keys.
                            /// </summary>
                            public long GrossBlock { get; set; }

                            public long Depreciation { get; set; }

                            public long ImpairmentLosses { get; set; }

                            public long NetBlock { get; set; }

                            /// <summary>
                            /// Capital work in progress is a single amount placed within this
                            /// block.
                            /// </summary>
                            public long CapWrkProg { get; set; }

                            /// <summary>
                            /// Investment property repeats the gross, depreciation, impairment and
                            /// net pattern under the InvstProp prefix.
                            /// </summary>
                            public long InvstPropGrossBlock { get; set; }

                            public long InvstPropDepreciation { get; set; }

                            public long InvstPropImprLosses { get; set; }

                            public long InvstPropNetBlock { get; set; }

                            /// <summary>
                            /// Goodwill has gross, impairment and net amounts, with no depreciation
                            /// or amortisation member.
                            /// </summary>
                            public long GoodWlGrossBlock { get; set; }

                            public long GoodWlImprLosses { get; set; }

                            public long GoodWlNetBlock { get; set; }

                            /// <summary>
                            /// Other intangibles use amortisation where plant uses depreciation.
                            /// </summary>
                            public long OthIntAstGrossBlock { get; set; }

                            public long OthIntAstAmortisation { get; set; }

                            public long OthIntAstImprLosses { get; set; }
                        }
                    }
                }
            }
        }
    }
}
