/*
 * Declares the balance-sheet data shapes nested inside ITRJSon, which Json.NET maps to and from
 * JSON using each property name as the key. The JSon-suffixed classes cover the assets side and
 * the remaining liability schedules. The IAS-suffixed classes nested under PARTA_BSIndASJSon carry
 * a second balance sheet. Each schedule is a class of long amounts, with sub-schedules as child
 * objects and free-text "others" rows as lists of description/amount pairs. The members declared
 * here are plain auto-properties, so every total is a stored value that whoever fills the object
 * must set.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Xml.Serialization;
using static BriteRex.API21.ITR6_26MainJson;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class TradePayablesJSon
            {
                /// <summary>
                /// Adds the total to the partial TradePayablesJSon. Because it is a non-nullable
                /// long, it is written as 0 when never assigned, under default serializer settings.
                /// </summary>
                public long TotalTradePayables { get; set; }
            }

            /// <summary>
            /// Flat schedule of other current liabilities with no child objects and no
            /// NullValueHandling attributes, so with default settings every field appears in the
            /// output.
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
                /// <summary>
                /// Stored, not derived: nothing in this class adds the ten items above, so a caller
                /// changing one item must update this total itself.
                /// </summary>
                public long TotOthCurrLiabilities { get; set; }
            }

            /// <summary>
            /// Flat schedule of short-term provisions. TotShortTermProvisions is a plain field that
            /// is not computed from the five amounts before it.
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
            /// Root of the assets side. Both children are dropped from the output when null. For
            /// example, an instance with only NonCurrAssets set serializes with a single
            /// "NonCurrAssets" key. When reading, a JSON null for either key is skipped, so a new
            /// instance keeps null there.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }

            /// <summary>
            /// Mixes optional child objects with always-written longs. With FixedAsset left null
            /// and NetDeferredTaxAssets unset, the output has no "FixedAsset" key but still carries
            /// "NetDeferredTaxAssets": 0.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                public long NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                /// <summary>
                /// Kept separately from the children. A null child is simply absent from the JSON,
                /// while this total is still emitted as whatever value was assigned.
                /// </summary>
                public long TotNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Groups tangible and intangible blocks as optional children, alongside three amounts
            /// that are always written.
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
            /// Nothing here derives NetBlock. A caller setting GrossBlock 1000, Depreciation 200
            /// and ImpairmentLosses 50 still gets NetBlock 0 unless it assigns a value such as 750
            /// itself.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Same layout as TangibleJSon except that Amortization replaces Depreciation, so the
            /// two are distinct types and produce different JSON keys.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }

            /// <summary>
            /// EquityInstruments is the only member that can be left out of the output. Every other
            /// investment line and the total are always written.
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
            /// Total is a stored field, not the sum of the two equity amounts. This has the same
            /// shape as Equityinstruments1JSon but is a separate type, so a value cannot be
            /// assigned from one schedule to the other without copying fields.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }

                public long UnListedEquities { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// LTLoanAdvDtls is an optional breakdown held beside the loan figures. It is omitted
            /// when null, while all the long fields, including TotLTLoanAdv, are always written.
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
            /// Same three keys as STLoanAdvDtlsJSon, but a separate type used only under the
            /// long-term loans schedule.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }

                public long NotForBusOrProf { get; set; }

                public long ShareHolderUs2_22 { get; set; }

            }

            /// <summary>
            /// LTTradeReceivables is optional. Others, Total and NonCurrAssetUs2_22 are independent
            /// stored amounts, and none of them is computed from another.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public long Others { get; set; }

                public long Total { get; set; }

                public long NonCurrAssetUs2_22 { get; set; }
            }

            /// <summary>
            /// Its total is held in TotOthNonCurrAssets. Because the JSON key comes from the
            /// property name, renaming any property here changes the emitted key and breaks
            /// matching on read.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }
                public long Unsecured { get; set; }
                public long Doubtful { get; set; }
                public long TotOthNonCurrAssets { get; set; }
            }

            /// <summary>
            /// Five optional child schedules plus two amounts that are always written. Any null
            /// child is left out of the output without affecting TotCurrAssets.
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
                /// <summary>
                /// Despite its Tot prefix, this holds a child object rather than a number. The
                /// numeric total of that schedule is its TotShrtTermLoans field.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }

                public long OtherCurrAssets { get; set; }

                public long TotCurrAssets { get; set; }
            }

            /// <summary>
            /// Mirrors NonCurrInvstmntsJSon without InvInProperty. The EquityInstruments key here
            /// is backed by Equityinstruments1JSon, so both schedules emit the same key name with
            /// different CLR types.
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

            public class Equityinstruments1JSon
            {
                public long ListedEquities { get; set; }

                public long UnListedEquities { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// Seven inventory categories and a stored TotInventries that is not recomputed when a
            /// category changes.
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
            /// Receivables split into two buckets. TotalTradeReceivables is assigned independently
            /// of them.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }

                public long Others { get; set; }

                public long TotalTradeReceivables { get; set; }

            }

            /// <summary>
            /// Cash components and their total, all always written. TotCashNCashEquivalents is not
            /// derived from the four amounts above it.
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
            /// The long amounts are always written, and STLoanAdvDtls is dropped when null, as in
            /// LongTrmLoanAdvJSon.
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
            /// Short-term counterpart of LTLoanAdvDtlsJSon, with the same three keys.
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
                /// Unlike most child objects in this file, these two carry no NullValueHandling
                /// attribute, so under default settings a null is written as an explicit JSON null
                /// instead of being omitted.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }

                /// <summary>
                /// Stored figure that sits beside the Assets object. It is not computed from it.
                /// </summary>
                public long TotalAssets { get; set; }

                /// <summary>
                /// Neither Equity nor Liabilities is marked to be ignored when null, so both keys
                /// are always present in the output.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }

                    public LiabilitiesIAS Liabilities { get; set; }

                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        /// <summary>
                        /// Share-capital figures. TotShareCapital is assigned directly rather than
                        /// derived from the three amounts before it.
                        /// </summary>
                        public class EquityShareCapitalIAS
                        {
                            public long Authorised { get; set; }

                            public long IssuedSubsPaidUp { get; set; }

                            public long SubscribedNotFullyPaid { get; set; }

                            public long TotShareCapital { get; set; }
                        }

                        /// <summary>
                        /// Reserve lines, free-text extra reserves, and several stored totals up to
                        /// TotalEquity. None of the totals is recalculated from the lines.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public long CapRedempResr { get; set; }

                            public long DebunRedResr { get; set; }

                            public long ShareOptOSAmount { get; set; }

                            /// <summary>
                            /// A null list is omitted, but an empty list is still written as [].
                            /// Entries add nothing to OthersTotal automatically. Two rows of 100
                            /// and 250 leave OthersTotal at its assigned value, so it reads 350
                            /// only if the caller sets it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }

                            public long OthersTotal { get; set; }

                            public long TotalOtherResrv { get; set; }

                            public long RetainedEarngs { get; set; }

                            public long TotResrNRetEar { get; set; }

                            public long TotalEquity { get; set; }


                            /// <summary>
                            /// One free-text reserve row: a description and an amount.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {

                                public string OthersDesc { get; set; }

                                public long OthersAmount { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Both children are dropped from the output when null, so a balance sheet with
                    /// no current liabilities produces only the "NonCurrLiabilities" key here.
                    /// </summary>
                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        /// <summary>
                        /// The three child objects have no NullValueHandling attribute and are
                        /// written as null when unset. TotalNonCurrLiab is a separate stored
                        /// amount.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {

                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }

                            public ProvisionsIAS Provisions { get; set; }

                            public long DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }

                            public long TotalNonCurrLiab { get; set; }

                            /// <summary>
                            /// Employee-benefit provision, free-text extra provisions and two
                            /// stored totals. A null OthersProvisions list is omitted, and an empty
                            /// one is written as [].
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalProvisions { get; set; }

                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// BondsDebentures and TermLoans are always emitted, as null if unset.
                            /// TotalLTBorrowings is stored rather than summed, and TradePayables
                            /// and OtherFinancialLiab sit outside that total as separate fields.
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
                                /// Splits bonds by currency. Total is assigned, not computed from
                                /// ForeignCurrency and Rupee.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public long ForeignCurrency { get; set; }

                                    public long Rupee { get; set; }

                                    public long Total { get; set; }
                                }

                                /// <summary>
                                /// Two-level total: RupeeLoans carries its own Total, and
                                /// TotalTermLoans is another stored field. With ForeignCurrency 300
                                /// and a RupeeLoans.Total of 700, TotalTermLoans stays 0 unless a
                                /// caller assigns a value such as 1000.
                                /// </summary>
                                public class TermLoansIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public RupeeLoansIAS RupeeLoans { get; set; }

                                    public long TotalTermLoans { get; set; }

                                    /// <summary>
                                    /// Rupee term loans split by lender, with their own stored
                                    /// Total.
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
                            /// Advances plus free-text rows. OthersTotal and TotalOthNonCurrLiab
                            /// are both stored and are not derived from the list.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {

                                public long Advances { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalOthNonCurrLiab { get; set; }

                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }
                        }

                        /// <summary>
                        /// Four optional child schedules that are omitted when null, plus stored
                        /// totals. TotalEquityLiab, the grand total for the equity-and-liabilities
                        /// side, is kept here instead of on the parent.
                        /// </summary>
                        public class CurrentLiabilitiesIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }

                            /// <summary>
                            /// Stored amount placed between the financial-liability children and
                            /// the rest. It is not derived from those children.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }

                            public long CurrTaxLiabilities { get; set; }

                            public long TotalCurrentLiab { get; set; }

                            public long TotalEquityLiab { get; set; }

                            /// <summary>
                            /// LoansRepaybleOnDemand and BrwngOtherLoans are optional.
                            /// TradePayables sits beside TotalBorrowings and is a separate field.
                            /// </summary>
                            public class FinancialLiabBorrowingsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }

                                public long LoansFrmRelatedParties { get; set; }

                                public long Deposits { get; set; }
                                /// <summary>
                                /// Free-text borrowing rows. The list is omitted when null and
                                /// written as [] when empty. OthersTotal is set separately.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalBorrowings { get; set; }

                                public long TradePayables { get; set; }

                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// Demand loans split by lender. TotLoansRepaybleOnDemand is
                                /// assigned, not summed.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }

                                    public long FrmOtherParties { get; set; }

                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                            }

                            /// <summary>
                            /// OthPayables here is a list of description/amount rows, whereas
                            /// OthCurrLiabilitiesJSon uses the same name for a single long. The
                            /// same key therefore holds an array in one schedule and a number in
                            /// the other.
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
                                /// Omitted when null. Its rows feed OthersTotal and
                                /// TotOthFinancialLiab only if the caller adds them up.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotOthFinancialLiab { get; set; }

                                public class OthPayablesIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Carries two separate free-text lists, each with its own stored
                            /// total, plus an overall TotalOthCurrLiab. None of these totals is
                            /// computed from the lists.
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {

                                public long RevenueRecvdAdvance { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }

                                public long OthersAdvTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalOthCurrLiab { get; set; }

                                /// <summary>
                                /// Row type for the Others list. It has the same shape as
                                /// OtherAdvanceIAS but is a distinct type.
                                /// </summary>
                                public class OthersIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }

                                public class OtherAdvanceIAS
                                {
                                    public string OthersDesc { get; set; }

                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Current-liability provisions: one employee-benefit amount, optional
                            /// free-text rows and two stored totals.
                            /// </summary>
                            public class ProvosionsIAS
                            {
                                public long ProvosionEmpBenft { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsIAS> OthersProvisions { get; set; }

                                public long OthersTotal { get; set; }

                                public long TotalProvosions { get; set; }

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
                    /// Unlike the Assets property on the parent, these children are dropped from
                    /// the output when null, so an assets object with neither set serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }
                }
            }
        }
    }
}
