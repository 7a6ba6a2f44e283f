/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from one nested JSON
 * object of amounts. The amounts are grouped into asset, equity and liability sections, and each
 * section class holds Int64 amounts, optional child sections and, for free-text items, lists of
 * description/amount pairs. None of the classes has logic. Every total, such as TotCurrAssets or
 * TotalEquity, is a plain property that nothing here computes or checks against its parts, so the
 * code that fills the object must set each sum. No property sets a PropertyName, so each C#
 * property name is the JSON key and the JSON nesting follows the property chain; the names of the
 * nested classes never appear in the output.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class TangibleJSon
            {
            }

            /// <summary>
            /// Four Int64 amounts with no child objects, so its JSON is a flat object whose keys
            /// are exactly these property names. NetBlock is stored as given and is not derived
            /// from GrossBlock, Amortization and ImpairmentLosses.
            /// </summary>
            public class InTangibleJSon
            {
                /// <summary>
                /// Int64 amounts default to 0 when a key is missing from the input, and they are
                /// always written on output. A JSON integer outside the Int64 range makes
                /// Newtonsoft.Json throw while reading rather than truncate the value.
                /// </summary>
                public Int64 GrossBlock { get; set; }
                public Int64 Amortization { get; set; }
                public Int64 ImpairmentLosses { get; set; }
                public Int64 NetBlock { get; set; }

            }
            /// <summary>
            /// Mixes plain amounts with one optional child object. The listed and unlisted equity
            /// figures therefore sit one level deeper in the JSON than the other investment
            /// amounts.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {
                public Int64 InvInProperty { get; set; }
                /// <summary>
                /// When EquityInstruments is null the key is left out entirely instead of being
                /// written as null. A JSON null met while reading is skipped and leaves the
                /// property unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }
                public Int64 PreferenceShares { get; set; }
                public Int64 GovtOrTrustSecurities { get; set; }
                public Int64 DebenturesOrBonds { get; set; }
                public Int64 MutualFunds { get; set; }
                public Int64 InvstmntInPrtnrShipFirm { get; set; }
                public Int64 OtherInvstmnts { get; set; }
                /// <summary>
                /// TotNonCurrInvstmnts is not computed from the fields above. For example, setting
                /// only MutualFunds = 500 still writes TotNonCurrInvstmnts as 0 unless the caller
                /// assigns it.
                /// </summary>
                public Int64 TotNonCurrInvstmnts { get; set; }

            }
            /// <summary>
            /// Used for NonCurrInvstmntsJSon.EquityInstruments. Total is carried as supplied, and
            /// nothing checks that it equals ListedEquities plus UnListedEquities.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public Int64 ListedEquities { get; set; }
                public Int64 UnListedEquities { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Four amounts and their total are always written, and the detail object beneath them
            /// is optional.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public Int64 CapitalAdv { get; set; }
                public Int64 SecurityDeposits { get; set; }
                public Int64 LoanAdvRelatedParties { get; set; }
                public Int64 OthLoanAdv { get; set; }
                public Int64 TotLTLoanAdv { get; set; }
                /// <summary>
                /// Leaving LTLoanAdvDtls null drops the whole breakdown object from the JSON, while
                /// TotLTLoanAdv and the other amounts are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }
            /// <summary>
            /// Has the same three Int64 properties as STLoanAdvDtlsJSon, so both produce the same
            /// JSON shape. They are still distinct types, and a change to one does not carry over
            /// to the other.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public Int64 BusOrProf { get; set; }
                public Int64 NotForBusOrProf { get; set; }
                 public Int64 ShareHolderUs2_22 { get; set; }
            }
            /// <summary>
            /// Holds one optional breakdown object beside three amounts that always appear in the
            /// output.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
                public Int64 NonCurrAssetUs2_22 { get; set; }
            }
            public class LTTradeReceivablesJSon
            {
                public Int64 Secured { get; set; }
                public Int64 Unsecured { get; set; }
                public Int64 Doubtful { get; set; }
                /// <summary>
                /// TotOthNonCurrAssets belongs to this nested object, not to OthNonCurrAssetsJSon,
                /// so it is absent from the JSON whenever LTTradeReceivables is null.
                /// </summary>
                public Int64 TotOthNonCurrAssets { get; set; }

            }
            /// <summary>
            /// Five of its seven properties are optional child sections marked to be skipped when
            /// null. Only OtherCurrAssets and TotCurrAssets are sure to appear in the serialized
            /// output.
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
                public Int64 OtherCurrAssets { get; set; }
                /// <summary>
                /// TotCurrAssets is a stored value; nothing sums the child sections into it.
                /// </summary>
                public Int64 TotCurrAssets { get; set; }

            }

            /// <summary>
            /// Uses the same member names as NonCurrInvstmntsJSon apart from the total. Its
            /// EquityInstruments property is typed as Equityinstruments1JSon, so the two investment
            /// sections can be changed separately.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                public Int64 PreferenceShares { get; set; }
                public Int64 GovtOrTrustSecurities { get; set; }
                public Int64 DebenturesOrBonds { get; set; }
                public Int64 MutualFunds { get; set; }
                public Int64 InvstmntInPrtnrShipFirm { get; set; }
                public Int64 OtherInvstmnts { get; set; }
                public Int64 TotCurrInvstmnts { get; set; }
            }
            /// <summary>
            /// Matches EquityInstrumentsJSon field for field; both serialize to an object with
            /// ListedEquities, UnListedEquities and Total keys.
            /// </summary>
            public class Equityinstruments1JSon
            {
                public Int64 ListedEquities { get; set; }
                public Int64 UnListedEquities { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// A flat object of eight amounts. TotInventries is a stored figure, not the sum of the
            /// seven before it.
            /// </summary>
            public class InventoriesJSon
            {
                public Int64 RawMatl { get; set; }
                public Int64 WorkInProgress { get; set; }
                public Int64 FinOrTradGood { get; set; }
                public Int64 StkInTrade { get; set; }
                public Int64 StoresConsumables { get; set; }
                public Int64 LooseTools { get; set; }
                public Int64 Others { get; set; }
                /// <summary>
                /// The property name is written verbatim as the JSON key, so renaming it changes
                /// the key that readers of the output must match.
                /// </summary>
                public Int64 TotInventries { get; set; }
            }
            /// <summary>
            /// Three amounts, none derived from the others.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public Int64 OSMoreThanSixMonths { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalTradeReceivables { get; set; }
            }
            /// <summary>
            /// A flat group in which TotCashNCashEquivalents is assigned by the caller like every
            /// other field.
            /// </summary>
            public class CashNCashEquivalentsJSon
            {
                public Int64 BalWithBanks { get; set; }
                public Int64 ChequesDrafts { get; set; }
                public Int64 CashInHand { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotCashNCashEquivalents { get; set; }
            }

            /// <summary>
            /// STLoanAdvDtls here works like LTLoanAdvDtls in LongTrmLoanAdvJSon: it is optional
            /// and is dropped from the output when null.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public Int64 LoanAdv { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotShrtTermLoans { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
            }
            /// <summary>
            /// Same shape as LTLoanAdvDtlsJSon; the two types are kept separate.
            /// </summary>
            public class STLoanAdvDtlsJSon
            {
                public Int64 BusOrProf { get; set; }
                public Int64 NotForBusOrProf { get; set; }
                public Int64 ShareHolderUs2_22 { get; set; }
            }

            public partial class PARTA_BSIndASJSon
            {
                /// <summary>
                /// Unlike most child sections, EquityAndLiablities and Assets carry no
                /// NullValueHandling attribute. Under default serializer settings a null value is
                /// therefore written as an explicit JSON null rather than left out.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }

                /// <summary>
                /// TotalAssets sits at this top level beside the two sections and is set
                /// independently of every amount inside Assets.
                /// </summary>
                public Int64 TotalAssets { get; set; }

                /// <summary>
                /// Equity and Liabilities are the two branches; only Liabilities splits further
                /// into optional current and non-current parts.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }

                    /// <summary>
                    /// Equity and its two child objects have no Ignore attribute, so under default
                    /// settings each appears in the output, as null if unset.
                    /// </summary>
                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        /// <summary>
                        /// Four amounts written in every case; TotShareCapital is not computed from
                        /// the other three.
                        /// </summary>
                        public class EquityShareCapitalIAS
                        {
                            public Int64 Authorised { get; set; }
                            public Int64 IssuedSubsPaidUp { get; set; }
                            public Int64 SubscribedNotFullyPaid { get; set; }
                            public Int64 TotShareCapital { get; set; }
                        }
                        /// <summary>
                        /// Combines fixed reserve amounts with an open-ended list of described
                        /// reserves. OthersTotal, TotalOtherResrv, TotResrNRetEar and TotalEquity
                        /// are all independent stored figures.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public Int64 CapRedempResr { get; set; }
                            public Int64 DebunRedResr { get; set; }
                            public Int64 ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// A null list is omitted from the JSON, while an empty list is still
                            /// written as []. Entry order is kept as given.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            public Int64 OthersTotal { get; set; }
                            public Int64 TotalOtherResrv { get; set; }
                            public Int64 RetainedEarngs { get; set; }
                            public Int64 TotResrNRetEar { get; set; }
                            public Int64 TotalEquity { get; set; }
                            /// <summary>
                            /// Each entry pairs a free-text OthersDesc with an amount. With no
                            /// Ignore attribute, a null OthersDesc is written as JSON null under
                            /// default settings.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }
                                public Int64 OthersAmount { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Both child sections are optional, so a LiabilitiesIAS with both left null
                    /// serializes as an empty JSON object {}.
                    /// </summary>
                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        /// <summary>
                        /// Its three child objects carry no Ignore attribute, so under default
                        /// settings they appear in the output even when null.
                        /// DefrdTaxCurrLiabilites and TotalNonCurrLiab are always written.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public ProvisionsIAS Provisions { get; set; }
                            public Int64 DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public Int64 TotalNonCurrLiab { get; set; }

                            /// <summary>
                            /// Keeps one fixed amount plus a described list. OthersTotal is not
                            /// summed from OthersProvisions by this code.
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public Int64 ProvEmpBenefits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalProvisions { get; set; }

                                /// <summary>
                                /// The description/amount shape recurs in several nested list types
                                /// below. Each is its own class, so JSON of the same shape
                                /// deserializes into whichever type the owning property declares.
                                /// </summary>
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// TradePayables and OtherFinancialLiab sit in the same object as the
                            /// borrowing figures. TotalLTBorrowings is only one of several amounts
                            /// here, and none is derived from another.
                            /// </summary>
                            public class FinancialLiabilitiesIAS
                            {
                                public BondsDebenturesIAS BondsDebentures { get; set; }
                                public TermLoansIAS TermLoans { get; set; }
                                public Int64 DeferredPymtLiabilities { get; set; }
                                public Int64 Deposits { get; set; }
                                public Int64 LoansReltdParties { get; set; }
                                public Int64 LongTermMaturities { get; set; }
                                public Int64 LiabilityComp { get; set; }
                                public Int64 OtherLoans { get; set; }
                                public Int64 TotalLTBorrowings { get; set; }
                                public Int64 TradePayables { get; set; }
                                public Int64 OtherFinancialLiab { get; set; }

                                /// <summary>
                                /// Total is stored as given, independent of ForeignCurrency and
                                /// Rupee.
                                /// </summary>
                                public class BondsDebenturesIAS

                                {
                                    public Int64 ForeignCurrency { get; set; }
                                    public Int64 Rupee { get; set; }
                                    public Int64 Total { get; set; }

                                }
                                /// <summary>
                                /// RupeeLoans adds another level of nesting, so its amounts appear
                                /// under TermLoans.RupeeLoans in the JSON, and TotalTermLoans stays
                                /// a separately set figure.
                                /// </summary>
                                public class TermLoansIAS
                                {
                                    public Int64 ForeignCurrency { get; set; }
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public Int64 TotalTermLoans { get; set; }
                                    public class RupeeLoansIAS
                                    {
                                        public Int64 FromBanks { get; set; }
                                        public Int64 FromOthers { get; set; }
                                        public Int64 Total { get; set; }
                                    }
                                }
                            }
                            /// <summary>
                            /// Advances is a fixed amount, and any other items go into the optional
                            /// described list with their own stored total.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {
                                public Int64 Advances { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalOthNonCurrLiab { get; set; }
                                /// <summary>
                                /// Entries follow the same OthersDesc/OthersAmount shape as the
                                /// other described lists.
                                /// </summary>
                                public class OthersNonCurrLiabIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// Besides the current-liability sections it also carries TotalEquityLiab.
                        /// That figure is therefore nested under Liabilities.CurrentLiabilities and
                        /// is present only when CurrentLiabilities is non-null.
                        /// </summary>
                        public class CurrentLiabilitiesIAS

                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
                            /// <summary>
                            /// TottalFinancialLiab is the literal key written to JSON, and it is
                            /// set apart from the totals inside the two financial sections.
                            /// </summary>
                            public Int64 TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public Int64 CurrTaxLiabilities { get; set; }
                            public Int64 TotalCurrentLiab { get; set; }
                            public Int64 TotalEquityLiab { get; set; }

                            /// <summary>
                            /// One optional child object and one optional list sit beside plain
                            /// amounts. TradePayables is grouped here with the borrowings.
                            /// </summary>
                            public class FinancialLiabBorrowingsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
                                public Int64 LoansFrmRelatedParties { get; set; }
                                public Int64 Deposits { get; set; }
                                /// <summary>
                                /// An open list of described loans. A null list disappears from the
                                /// output, and this code does not add its amounts into OthersTotal.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalBorrowings { get; set; }
                                public Int64 TradePayables { get; set; }
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// TotLoansRepaybleOnDemand is stored as supplied rather than
                                /// computed from FromBanks and FrmOtherParties.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public Int64 FromBanks { get; set; }
                                    public Int64 FrmOtherParties { get; set; }
                                    public Int64 TotLoansRepaybleOnDemand { get; set; }
                                }
                            }
                            /// <summary>
                            /// Seven fixed payable amounts plus a described list.
                            /// TotOthFinancialLiab is a caller-set figure.
                            /// </summary>
                            public class OthFinancialLiabilitiesIAS
                            {
                                public Int64 CurrMatOnLTDebt { get; set; }
                                public Int64 CurrMatFinanceOblg { get; set; }
                                public Int64 AccrInterest { get; set; }
                                public Int64 UnpaidDividend { get; set; }
                                public Int64 AppMonyRecvdAllotSecurities { get; set; }
                                public Int64 UnpaidMatDeposits { get; set; }
                                public Int64 UnpaidMatureDebenture { get; set; }
                                /// <summary>
                                /// Omitted from the JSON when null, so a caller with no extra
                                /// payables can leave it unset.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotOthFinancialLiab { get; set; }
                                public class OthPayablesIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// Holds two separate described lists, OtherAdvance and Others, each
                            /// with its own stored total. Callers must keep OthersAdvTotal and
                            /// OthersTotal matched to the right list themselves.
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {
                                public Int64 RevenueRecvdAdvance { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }
                                public Int64 OthersAdvTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalOthCurrLiab { get; set; }
                                /// <summary>
                                /// Same OthersDesc/OthersAmount shape as OtherAdvanceIAS, but a
                                /// distinct type bound to the Others list.
                                /// </summary>
                                public class OthersIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                public class OtherAdvanceIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// Built like ProvisionsIAS in the non-current section but with
                            /// different property names such as ProvosionEmpBenft and
                            /// TotalProvosions, so the two produce different JSON keys.
                            /// </summary>
                            public class ProvosionsIAS
                            {
                                public Int64 ProvosionEmpBenft { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsIAS> OthersProvisions { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalProvosions { get; set; }
                                public class OthersProvisionsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                        }

                    }
                }
                public partial class AssetsIAS
                {
                    /// <summary>
                    /// Both asset sections are optional and are omitted from the output when null.
                    /// The sibling EquityAndLiablities property is written even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }

                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// When PropertyPlantEquip is null, its flat amounts and the
                        /// FinancialAssets object beneath it all vanish from the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        public partial class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Twenty flat Int64 amounts covering several asset groups, all written
                            /// whenever this object exists. Each NetBlock value is independent of
                            /// the gross and loss figures beside it.
                            /// </summary>
                            public Int64 GrossBlock { get; set; }
                            public Int64 Depreciation { get; set; }
                            public Int64 ImpairmentLosses { get; set; }
                            public Int64 NetBlock { get; set; }
                            public Int64 CapWrkProg { get; set; }
                            public Int64 InvstPropGrossBlock { get; set; }
                            public Int64 InvstPropDepreciation { get; set; }
                            public Int64 InvstPropImprLosses { get; set; }
                            public Int64 InvstPropNetBlock { get; set; }
                            public Int64 GoodWlGrossBlock { get; set; }
                            public Int64 GoodWlImprLosses { get; set; }
                            public Int64 GoodWlNetBlock { get; set; }
                            public Int64 OthIntAstGrossBlock { get; set; }
                            public Int64 OthIntAstAmortisation { get; set; }
                            public Int64 OthIntAstImprLosses { get; set; }
                            public Int64 OthIntAstNetBlock { get; set; }
                            public Int64 IntAstUndrDevlpmnt { get; set; }
                            public Int64 BioAstGrossBlock { get; set; }
                            public Int64 BioAstImprLosses { get; set; }
                            public Int64 BioAstNetBlock { get; set; }
                            /// <summary>
                            /// FinancialAssets hangs off PropertyPlantEquip, so its JSON sits at
                            /// Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets and is
                            /// absent whenever NonCurrAssets, PropertyPlantEquip or FinancialAssets
                            /// itself is null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }
                            public partial class FinancialAssetsIAS
                            {
                                /// <summary>
                                /// Each of the four children is optional, so an instance with none
                                /// of them set serializes as {}.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }
                            }

                        }
                    }
                }

            }
        }
    }
}
