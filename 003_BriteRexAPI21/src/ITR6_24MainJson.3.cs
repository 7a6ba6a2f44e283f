/*
 * Declares the nested object shapes that Newtonsoft.Json maps to and from JSON. There are two
 * trees: one of assets, split into non-current and current groups of whole-number amounts, and one
 * under PARTA_BSIndASJSon holding equity, liabilities and assets. No type here has logic, and each
 * property is a plain get/set, so every total field is written exactly as assigned and nothing
 * sums or checks it. JSON keys are the C# property names, and JSON nesting follows the property
 * nesting, not the class nesting. Reference-typed properties marked NullValueHandling.Ignore are
 * dropped from output when null, while every long is always written and defaults to 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using System.Collections.Generic;
using System.Dynamic;
using System.Security.Cryptography;
namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Root of the first assets tree. Both branches are optional, so an instance with
            /// nothing set serializes as {}. Setting only CurrentAssets gives
            /// {"CurrentAssets":{...}} with no NonCurrAssets key.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }
            /// <summary>
            /// Four optional sub-objects sit beside two plain amounts. When JSON is read back, any
            /// missing sub-object stays null, so a path such as NonCurrAssets.FixedAsset.Tangible
            /// must be null-checked at each step.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                /// <summary>
                /// A long cannot be null, so this key is always present and reads 0 when never
                /// assigned. A JSON null for it cannot be converted to a long and makes
                /// deserialization fail.
                /// </summary>
                public long NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                /// <summary>
                /// Stored on its own: assigning FixedAsset, NonCurrInvstmnts or the other parts
                /// does not change this value.
                /// </summary>
                public long TotNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Tangible and InTangible have the same shape, except that the second field is
            /// Depreciation in one and Amortization in the other. Because they are distinct types,
            /// one cannot be assigned where the other is expected.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public long CapWrkProg { get; set; }
                public long IntangibleAssetUnDev { get; set; }
                /// <summary>
                /// Nothing here derives this from Tangible, InTangible, CapWrkProg or
                /// IntangibleAssetUnDev; it is serialized as set.
                /// </summary>
                public long TotFixedAsset { get; set; }
            }
            /// <summary>
            /// Has no nullable members, so a new instance serializes as four keys that are all 0.
            /// In the output, an amount of zero and an amount never set look the same.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                /// <summary>
                /// Stored, not calculated: with GrossBlock 1000 and Depreciation 200, NetBlock
                /// stays 0 until it is assigned.
                /// </summary>
                public long NetBlock { get; set; }
            }
            /// <summary>
            /// Same layout as TangibleJSon, with Amortization in place of Depreciation.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
            /// <summary>
            /// Only EquityInstruments can be left out of the JSON; the eight long fields always
            /// appear.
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
            /// Has the same three fields as Equityinstruments1JSon but is a separate type, so a
            /// change to one shape does not carry over to the other.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                /// <summary>
                /// Not summed: ListedEquities 300 and UnListedEquities 200 leave Total at 0 unless
                /// it is set to 500.
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// The four amounts and TotLTLoanAdv are always written. The LTLoanAdvDtls breakdown is
            /// omitted when null, so readers of the JSON cannot rely on it being there.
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
            /// Field for field the same as STLoanAdvDtlsJSon, but a distinct type, reached through
            /// LongTrmLoanAdvJSon.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// Holds two total-like values at different depths, Total here and TotOthNonCurrAssets
            /// inside LTTradeReceivables, and each is set independently.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
                public long NonCurrAssetUs2_22 { get; set; }
            }
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }
                public long Unsecured { get; set; }
                public long Doubtful { get; set; }
                /// <summary>
                /// Its JSON path is
                /// NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets, inside
                /// the receivables object rather than beside Total.
                /// </summary>
                public long TotOthNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Has five optional sub-objects. OtherCurrAssets is a single long rather than an
            /// object, so it is always written, like TotCurrAssets.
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
            /// Mirrors NonCurrInvstmntsJSon without InvInProperty.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                /// <summary>
                /// Uses Equityinstruments1JSon, but the JSON key is still EquityInstruments,
                /// because keys come from property names and not type names.
                /// </summary>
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
            /// All eight amounts are always written. TotInventries is not computed from the seven
            /// items above it.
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
            /// Three plain amounts with no optional members. TotalTradeReceivables is kept
            /// separately from OSMoreThanSixMonths and Others.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }
                public long Others { get; set; }
                public long TotalTradeReceivables { get; set; }
            }
            /// <summary>
            /// Four component amounts and a stored total, all written even when 0.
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
            /// Appears in JSON under the key TotShortTermLoanAdv, taken from the CurrentAssetsJSon
            /// property. It carries two amounts, a stored total and an optional breakdown.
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
            /// Same three fields as LTLoanAdvDtlsJSon, as a separate type reached through
            /// TotShortTermLoanAdvJSon.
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
                /// Neither this nor Assets has NullValueHandling.Ignore. Under default serializer
                /// settings a null value is written as "EquityAndLiablities": null rather than
                /// dropped, unlike the attributed properties elsewhere.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// Sits at the top level beside the two trees, so its JSON path is just
                /// TotalAssets, not Assets.TotalAssets.
                /// </summary>
                public long TotalAssets { get; set; }

                /// <summary>
                /// Class declarations nested between properties add no JSON keys. Only properties
                /// are written, so the output nesting follows properties alone.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    /// <summary>
                    /// Equity has no null handling and is written as null when unset. The two
                    /// branches inside Liabilities are dropped when null.
                    /// </summary>
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }

                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        /// <summary>
                        /// Four plain amounts, always written. TotShareCapital is stored, not added
                        /// up from the three above it.
                        /// </summary>
                        public class EquityShareCapitalIAS
                        {
                            public long Authorised { get; set; }
                            public long IssuedSubsPaidUp { get; set; }
                            public long SubscribedNotFullyPaid { get; set; }
                            public long TotShareCapital { get; set; }
                        }

                        public class OtherEquityReservIAS
                        {
                            public long CapRedempResr { get; set; }
                            public long DebunRedResr { get; set; }
                            public long ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// A null list is left out, while an empty list is written as [].
                            /// Entries keep their list order.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }

                            /// <summary>
                            /// OthersDesc has no null handling, so an entry with no description
                            /// serializes with "OthersDesc": null.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }
                                public long OthersAmount { get; set; }
                            }
                            /// <summary>
                            /// Not summed from OtherResrvDtls: entries of 100 and 250 leave
                            /// OthersTotal at 0 until the caller sets it to 350.
                            /// </summary>
                            public long OthersTotal { get; set; }
                            public long TotalOtherResrv { get; set; }
                            public long RetainedEarngs { get; set; }
                            public long TotResrNRetEar { get; set; }
                            /// <summary>
                            /// Because it is declared here, its JSON path is
                            /// EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity, not a key
                            /// directly under Equity.
                            /// </summary>
                            public long TotalEquity { get; set; }
                        }
                    }

                    /// <summary>
                    /// Both branches are optional and omitted when null. The objects inside them
                    /// are mostly not optional.
                    /// </summary>
                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        public class NonCurrLiabilitiesIAS
                        {
                            /// <summary>
                            /// Has no JsonProperty, so an unset value is written as null under
                            /// default settings, even though its parent NonCurrLiabilities is
                            /// dropped when null.
                            /// </summary>
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public class FinancialLiabilitiesIAS
                            {
                                public BondsDebenturesIAS BondsDebentures { get; set; }
                                /// <summary>
                                /// The type is nested inside FinancialLiabilitiesIAS, but that
                                /// nesting only scopes the type name; the JSON key comes from the
                                /// BondsDebentures property.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public long Rupee { get; set; }
                                    public long Total { get; set; }
                                }
                                public TermLoansIAS TermLoans { get; set; }
                                public class TermLoansIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    /// <summary>
                                    /// The rupee loans have their own Total, separate from
                                    /// TotalTermLoans below, and both are stored as assigned.
                                    /// </summary>
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; }
                                        public long FromOthers { get; set; }
                                        public long Total { get; set; }
                                    }
                                    public long TotalTermLoans { get; set; }
                                }
                                /// <summary>
                                /// These scalar amounts follow the nested objects but are siblings
                                /// of BondsDebentures and TermLoans in the JSON.
                                /// </summary>
                                public long DeferredPymtLiabilities { get; set; }
                                public long Deposits { get; set; }
                                public long LoansReltdParties { get; set; }
                                public long LongTermMaturities { get; set; }
                                public long LiabilityComp { get; set; }
                                public long OtherLoans { get; set; }
                                /// <summary>
                                /// TradePayables and OtherFinancialLiab come after this total and
                                /// are still keys of FinancialLiabilities.
                                /// </summary>
                                public long TotalLTBorrowings { get; set; }
                                public long TradePayables { get; set; }
                                public long OtherFinancialLiab { get; set; }
                            }
                            /// <summary>
                            /// Unlike its list OthersProvisions, this property has no null
                            /// handling.
                            /// </summary>
                            public ProvisionsIAS Provisions { get; set; }
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalProvisions { get; set; }
                            }
                            /// <summary>
                            /// The JSON key is exactly this property name as spelled, so any JSON
                            /// read into it must use the same spelling.
                            /// </summary>
                            public long DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public class OtherNonCurLiabilitesIAS
                            {
                                public long Advances { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }
                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalOthNonCurrLiab { get; set; }
                            }
                            /// <summary>
                            /// Stored total of the non-current liabilities; setting the parts above
                            /// does not update it.
                            /// </summary>
                            public long TotalNonCurrLiab { get; set; }
                        }

                        /// <summary>
                        /// Three optional sub-objects each have their own internal totals, plus
                        /// TottalFinancialLiab, CurrTaxLiabilities, TotalCurrentLiab and
                        /// TotalEquityLiab as plain amounts.
                        /// </summary>
                        public class CurrentLiabilitiesIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            public class FinancialLiabBorrowingsIAS
                            {
                                /// <summary>
                                /// Omitted when null. Its three fields include a stored
                                /// TotLoansRepaybleOnDemand that is not computed from FromBanks and
                                /// FrmOtherParties.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }
                                    public long FrmOtherParties { get; set; }
                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                                public long LoansFrmRelatedParties { get; set; }
                                public long Deposits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalBorrowings { get; set; }
                                /// <summary>
                                /// Declared after TotalBorrowings but still inside
                                /// FinancialLiabBorrowings in the JSON.
                                /// </summary>
                                public long TradePayables { get; set; }
                            }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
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
                                /// Same list handling as the other OthersDesc/OthersAmount lists:
                                /// omitted when null, kept in order when present.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }
                                public class OthPayablesIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotOthFinancialLiab { get; set; }
                            }
                            /// <summary>
                            /// The key is written with exactly this spelling, so matching JSON must
                            /// use it.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            public class OtherCuurLiabilitiesIAS
                            {
                                public long RevenueRecvdAdvance { get; set; }
                                /// <summary>
                                /// This class has two such lists, OtherAdvance and Others, each
                                /// with its own stored total: OthersAdvTotal for the first and
                                /// OthersTotal for the second.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }
                                public class OtherAdvanceIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersAdvTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }
                                public class OthersIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrLiab { get; set; }
                            }
                            /// <summary>
                            /// The key Provosions is spelled as the property is. Its type is
                            /// separate from the non-current ProvisionsIAS and has its own field
                            /// names.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public class ProvosionsIAS
                            {
                                public long ProvosionEmpBenft { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsIAS> OthersProvisions { get; set; }
                                public class OthersProvisionsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; }
                                /// <summary>
                                /// Stored total; not derived from ProvosionEmpBenft and the
                                /// OthersProvisions entries.
                                /// </summary>
                                public long TotalProvosions { get; set; }
                            }
                            public long CurrTaxLiabilities { get; set; }
                            public long TotalCurrentLiab { get; set; }
                            /// <summary>
                            /// Because it is declared in this class, its JSON path is
                            /// EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab.
                            /// If CurrentLiabilities is null, the whole object, including this
                            /// value, is omitted.
                            /// </summary>
                            public long TotalEquityLiab { get; set; }
                        }
                    }
                }

                public partial class AssetsIAS
                {
                    /// <summary>
                    /// Unlike the first assets tree, this one has only a property-plant branch
                    /// under non-current assets. Both branches are dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }
                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// Omitted when null. A new instance writes all fifteen amounts as 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }
                        public partial class PropertyPlantEquipIAS
                        {
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long ImpairmentLosses { get; set; }
                            /// <summary>
                            /// Stored, not calculated from GrossBlock, Depreciation and
                            /// ImpairmentLosses.
                            /// </summary>
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            /// <summary>
                            /// The InvstProp, GoodWl and OthIntAst groups are flat fields on this
                            /// one object, not nested objects, so each becomes a top-level key
                            /// inside PropertyPlantEquip.
                            /// </summary>
                            public long InvstPropGrossBlock { get; set; }
                            public long InvstPropDepreciation { get; set; }
                            public long InvstPropImprLosses { get; set; }
                            public long InvstPropNetBlock { get; set; }
                            public long GoodWlGrossBlock { get; set; }
                            public long GoodWlImprLosses { get; set; }
                            /// <summary>
                            /// Like NetBlock and InvstPropNetBlock, written exactly as assigned.
                            /// </summary>
                            public long GoodWlNetBlock { get; set; }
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
