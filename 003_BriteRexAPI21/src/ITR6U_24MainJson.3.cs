/*
 * Nested data classes that Newtonsoft.Json maps to and from a balance-sheet JSON document. There
 * are two trees: a detailed liabilities-and-assets tree built from the ...JSon classes, and an IAS
 * tree rooted at PARTA_BSIndASJSon. Every class holds only auto-properties, and no name overrides
 * are given, so each C# property name is also its JSON key. Each amount is a long, and each
 * group's total is stored as assigned, never summed here. Nested objects and lists marked to
 * ignore nulls drop out of the output when left null, while amounts are always written, as 0 if
 * never set.
 */
using System.Collections.Generic;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Xml.Serialization;
using System.Xml.XPath;
using BriteRex.API21;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        #region Main Structure

        public partial class ITRJSon
        {
            public partial class BondsDebenturesJSon
            {
            }


            /// <summary>
            /// Term-loan amounts split into a foreign-currency figure and a rupee breakdown.
            /// RupeeLoans has no null-ignore attribute, so under default settings an unset value is
            /// written as a JSON null rather than omitted.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }
                public RupeeLoansJSon RupeeLoans { get; set; }
                /// <summary>
                /// TotalTermLoans is not derived from ForeignCurrency and RupeeLoans.Total. With
                /// 200 and 300 in those two, the total stays 0 until a caller assigns 500.
                /// </summary>
                public long TotalTermLoans { get; set; }
            }

            /// <summary>
            /// Rupee part of a term loan, reached through TermLoansJSon.RupeeLoans.
            /// </summary>
            public class RupeeLoansJSon
            {
                public long FromBanks { get; set; }
                public long FromOthers { get; set; }
                /// <summary>
                /// Total is a plain stored value, so it stays 0 even when FromBanks and FromOthers
                /// are non-zero, unless it is assigned.
                /// </summary>
                public long Total { get; set; }
            }


            /// <summary>
            /// Other long-term liabilities as three flat amounts. The class always serializes as
            /// exactly these three numeric keys.
            /// </summary>
            public class OthLongTermLiablitiesJSon
            {
                public long TradePayables { get; set; }
                public long Others { get; set; }
                public long TotalOthLtLiabilities { get; set; }
            }

            /// <summary>
            /// Long-term provisions with one named amount, a catch-all Others amount and a total
            /// that is not checked against either.
            /// </summary>
            public class LongTermProvisionsJSon
            {
                public long ProvEmpBenefits { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Current-liabilities group. Each of its four sub-blocks can be left null to omit it,
            /// but TotCurrLiabilitiesProvision is still written, as 0 if never set.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                /// <summary>
                /// Ignoring nulls also affects reading: a JSON null for this key leaves the
                /// property unchanged instead of assigning null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }
                public long TotCurrLiabilitiesProvision { get; set; }
            }


            /// <summary>
            /// Short-term borrowings with one optional nested breakdown and five flat amounts, the
            /// last of which is the total.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthLoansAndAdv { get; set; }
                public long OthDeposits { get; set; }
                public long TotShortTrmBorrowings { get; set; }
            }

            /// <summary>
            /// Loans repayable on demand, split across four sources plus a stored total.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks { get; set; }
                public long FrmNonBanking { get; set; }
                public long OthFinanceInst { get; set; }
                public long Others { get; set; }
                public long TotLoansRepaybleOnDemand { get; set; }
            }

            /// <summary>
            /// The key TradePayables holds this object here, but the same key is a plain long in
            /// OthLongTermLiablitiesJSon and FinancialLiabilitiesIAS. The value shape therefore
            /// depends on the parent.
            /// </summary>
            public class TradePayablesJSon
            {
                public long OSMoreThanOneYr { get; set; }
                public long Others { get; set; }
                public long TotalTradePayables { get; set; }
            }


            /// <summary>
            /// Eleven flat amounts. On read, a missing key leaves 0, while a JSON null for any of
            /// them cannot be stored in a long and makes Newtonsoft raise a serialization error.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {
                public long CurrMatOnLTDebt { get; set; }
                public long CurrMatFinanceOblg { get; set; }
                public long AccrInterestNotDue { get; set; }
                public long AccrInterest { get; set; }
                public long IncRecvdAdvance { get; set; }
                public long UnpaidDividend { get; set; }
                public long AppMonyRecvdAllotSecurities { get; set; }
                public long UnpaidMatDeposits { get; set; }
                public long UnpaidMatureDebenture { get; set; }
                public long OthPayables { get; set; }
                public long TotOthCurrLiabilities { get; set; }
            }
            /// <summary>
            /// Short-term provisions as six flat amounts, the last being the stored total.
            /// </summary>
            public class ShortTermProvJSon
            {
                public long EmpBenefitProv { get; set; }
                public long ITProvision { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long OthProvision { get; set; }
                public long TotShortTermProvisions { get; set; }
            }
            /// <summary>
            /// Asset side of the detailed tree. Both halves may be null; if neither is set, the
            /// object serializes as {}.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }

            /// <summary>
            /// Non-current assets: four optional nested blocks, a single deferred-tax amount and a
            /// stored total.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                /// <summary>
                /// NetDeferredTaxAssets is one amount with no breakdown class, unlike the other
                /// parts of this group.
                /// </summary>
                public long NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                public long TotNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Fixed assets: optional tangible and intangible blocks plus three flat amounts, with
            /// TotFixedAsset stored as given.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public long CapWrkProg { get; set; }
                public long IntangibleAssetUnDev { get; set; }
                public long TotFixedAsset { get; set; }
            }
            /// <summary>
            /// Tangible and InTangible share GrossBlock, ImpairmentLosses and NetBlock but differ
            /// in Depreciation versus Amortization. They are separate classes, and their JSON keys
            /// differ in that one field.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                /// <summary>
                /// NetBlock is stored as given and is not checked against GrossBlock, Depreciation
                /// or ImpairmentLosses.
                /// </summary>
                public long NetBlock { get; set; }
            }
            /// <summary>
            /// Intangible counterpart of TangibleJSon, with Amortization in the second position.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
            /// <summary>
            /// Non-current investments. InvInProperty is the only member without a counterpart in
            /// CurrInvstmntsJSon, and the totals there and here use different key names.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {
                public long InvInProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
                public long MutualFunds { get; set; }
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                public long TotNonCurrInvstmnts { get; set; }
            }
            /// <summary>
            /// Listed and unlisted equity amounts with a stored total. Equityinstruments1JSon has
            /// the same three members.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Long-term loans and advances. The optional LTLoanAdvDtls block is omitted when null,
            /// while the five amounts are always written.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public long CapitalAdv { get; set; }
                public long SecurityDeposits { get; set; }
                public long LoanAdvRelatedParties { get; set; }
                public long OthLoanAdv { get; set; }
                public long TotLTLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// Has the same three member names as STLoanAdvDtlsJSon, so both produce identical keys
            /// under different parents.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// Other non-current assets. An optional receivables block sits beside three flat
            /// amounts.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
                /// <summary>
                /// NonCurrAssetUs2_22 is a separate stored amount and does not feed Total here.
                /// </summary>
                public long NonCurrAssetUs2_22 { get; set; }

            }

            /// <summary>
            /// Receivables split three ways plus TotOthNonCurrAssets, all stored as assigned.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }
                public long Unsecured { get; set; }
                public long Doubtful { get; set; }
                public long TotOthNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Current assets: five optional nested blocks, then OtherCurrAssets as a single amount
            /// and a stored total.
            /// </summary>
            public class CurrentAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrInvstmntsJSon CurrInvstmnts { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InventoriesJSon Inventories { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradeReceivablesJSon TradeReceivables { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CashNCashEquivalentsJSon CashNCashEquivalents { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }
                public long OtherCurrAssets { get; set; }
                public long TotCurrAssets { get; set; }
            }

            /// <summary>
            /// Current investments. This class uses Equityinstruments1JSon where
            /// NonCurrInvstmntsJSon uses EquityInstrumentsJSon, yet both properties are named
            /// EquityInstruments and so share a JSON key.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
                public long MutualFunds { get; set; }
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                public long TotCurrInvstmnts { get; set; }

            }

            /// <summary>
            /// Same members as EquityInstrumentsJSon. A JSON object valid for one deserializes into
            /// the other.
            /// </summary>
            public class Equityinstruments1JSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Seven inventory amounts plus TotInventries. No member checks that the total matches
            /// their sum.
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
                public long TotInventries { get; set; }
            }

            /// <summary>
            /// Trade receivables split into two amounts and a stored total.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }
                public long Others { get; set; }
                public long TotalTradeReceivables { get; set; }
            }

            /// <summary>
            /// Cash and cash equivalents, four sources plus a stored total.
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
            /// Short-term loans and advances. The optional STLoanAdvDtls breakdown is left out of
            /// output when null.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public long LoanAdv { get; set; }
                public long Others { get; set; }
                public long TotShrtTermLoans { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// Breakdown with the same keys as LTLoanAdvDtlsJSon, used under
            /// TotShortTermLoanAdvJSon.
            /// </summary>
            public class STLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }
            //IND AS BALANCE SHEET //
            public partial class PARTA_BSIndASJSon
            {
                //BalanceSheet//

                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                /// <summary>
                /// Neither this nor EquityAndLiablities carries a null-ignore attribute, so under
                /// default settings an unset side is written as null rather than dropped.
                /// </summary>
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// TotalAssets sits on the root beside both sides and, like every total here, is
                /// stored as assigned.
                /// </summary>
                public long TotalAssets { get; set; }

                public partial class EquityAndLiablitiesIAS
                {
                    /// <summary>
                    /// Equity and Liabilities are both written even when null, since neither
                    /// ignores nulls.
                    /// </summary>
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }

                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        /// <summary>
                        /// Share capital amounts, with TotShareCapital stored independently of the
                        /// other three.
                        /// </summary>
                        public class EquityShareCapitalIAS
                        {
                            public long Authorised { get; set; }
                            public long IssuedSubsPaidUp { get; set; }
                            public long SubscribedNotFullyPaid { get; set; }
                            public long TotShareCapital { get; set; }
                        }

                        /// <summary>
                        /// Mixes fixed reserve amounts with a free-form list. OthersTotal is not
                        /// computed from the OtherResrvDtls entries: entries of 40 and 60 leave it
                        /// at 0 until a caller assigns 100.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public long CapRedempResr { get; set; }
                            public long DebunRedResr { get; set; }
                            public long ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// A null list is left out of the output, while an empty list is
                            /// written as []. On read, a missing key leaves the property null
                            /// because it has no initializer.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            public long OthersTotal { get; set; }
                            public long TotalOtherResrv { get; set; }
                            public long RetainedEarngs { get; set; }
                            public long TotResrNRetEar { get; set; }
                            public long TotalEquity { get; set; }

                            /// <summary>
                            /// One free-text reserve row. OthersDesc may be null and, under default
                            /// settings, is then written as null.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }
                                public long OthersAmount { get; set; }
                            }
                        }
                    }
                    public partial class LiabilitiesIAS
                    {
                        /// <summary>
                        /// Either liability half may be null and is then omitted from the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        /// <summary>
                        /// None of its nested objects ignores nulls, so unset ones appear as JSON
                        /// nulls under default settings.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public ProvisionsIAS Provisions { get; set; }
                            public long DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public long TotalNonCurrLiab { get; set; }

                            /// <summary>
                            /// Provisions with one named amount and a free-form list. OthersTotal
                            /// and TotalProvisions are stored, not summed from the list.
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalProvisions { get; set; }

                                /// <summary>
                                /// One description-and-amount row of the provisions list.
                                /// </summary>
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// Nine amounts plus two nested breakdowns. TotalLTBorrowings is a
                            /// stored value, and TradePayables here is a plain long.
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
                                /// Holds foreign-currency and rupee amounts directly, with a stored
                                /// total.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public long Rupee { get; set; }
                                    public long Total { get; set; }
                                }

                                /// <summary>
                                /// Same key names as TermLoansJSon, but it nests its own
                                /// RupeeLoansIAS, so the IAS tree shares no types with the detailed
                                /// tree.
                                /// </summary>
                                public class TermLoansIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public long TotalTermLoans { get; set; }
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; }
                                        public long FromOthers { get; set; }
                                        public long Total { get; set; }
                                    }
                                }
                            }
                            /// <summary>
                            /// Advances plus a free-form list of other non-current liabilities,
                            /// with two stored totals.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {
                                public long Advances { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthNonCurrLiab { get; set; }

                                /// <summary>
                                /// One description-and-amount row. It has the same shape as the
                                /// other row classes but is a distinct type.
                                /// </summary>
                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                            }
                        }
                        public partial class CurrentLiabilitiesIAS
                        {
                            /// <summary>
                            /// Current liabilities in the IAS tree. Four nested blocks are optional
                            /// and omitted when null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
                            /// <summary>
                            /// TottalFinancialLiab is kept under this exact name; renaming it would
                            /// change the JSON key.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public long CurrTaxLiabilities { get; set; }
                            public long TotalCurrentLiab { get; set; }
                            /// <summary>
                            /// TotalEquityLiab is held inside the current-liabilities block, not on
                            /// EquityAndLiablitiesIAS. It is written with the other current totals,
                            /// as 0 if unset.
                            /// </summary>
                            public long TotalEquityLiab { get; set; }

                            /// <summary>
                            /// Current borrowings: an optional on-demand block, two flat amounts, a
                            /// free-form list and stored totals.
                            /// </summary>
                            public class FinancialLiabBorrowingsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
                                public long LoansFrmRelatedParties { get; set; }
                                public long Deposits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalBorrowings { get; set; }
                                public long TradePayables { get; set; }
                                /// <summary>
                                /// One description-and-amount row of other borrowings.
                                /// </summary>
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// Three members, against five in LoansRepaybleOnDemandJSon, so the
                                /// two classes' JSON objects do not share all keys.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }
                                    public long FrmOtherParties { get; set; }
                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                            }
                            public partial class OthFinancialLiabilitiesIAS
                            {
                                /// <summary>
                                /// Seven fixed amounts precede the optional OthPayables list and
                                /// two stored totals.
                                /// </summary>
                                public long CurrMatOnLTDebt { get; set; }
                                public long CurrMatFinanceOblg { get; set; }
                                public long AccrInterest { get; set; }
                                public long UnpaidDividend { get; set; }
                                public long AppMonyRecvdAllotSecurities { get; set; }
                                public long UnpaidMatDeposits { get; set; }
                                public long UnpaidMatureDebenture { get; set; }
                                /// <summary>
                                /// A null list is omitted and an empty list is written as [].
                                /// OthersTotal is not derived from the rows.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotOthFinancialLiab { get; set; }
                                public partial class OthPayablesIAS
                                {
                                    /// <summary>
                                    /// Unlike the other row classes, this one carries only
                                    /// OthersDesc with no amount. Under default deserialization,
                                    /// any extra amount key in incoming rows is skipped.
                                    /// </summary>
                                    public string OthersDesc { get; set; }
                                }
                            }
                        }
                    }
                }
            }

        }

        #endregion
    }
}
