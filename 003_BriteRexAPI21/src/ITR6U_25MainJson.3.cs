/*
 * Defines plain data classes that Newtonsoft.Json converts to and from a nested JSON tree of
 * whole-number amounts. No method here computes or checks anything, so every value, including each
 * Total field, is exactly what the caller assigned or what the JSON held. Classes link only
 * through properties, for example AssetsJSon to NonCurrAssetsJSon to FixedAssetJSon to
 * TangibleJSon, and PARTA_BSIndASJSon holds its own tree of nested types. JSON keys are the C#
 * property names because no property sets a custom name, so renaming a property changes the key it
 * reads and writes. Object and list properties marked NullValueHandling.Ignore are left out of the
 * output when null, while Int64 properties follow the serializer's own settings, which by default
 * write 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class BondsDebenturesJSon
            {


            }
            /// <summary>
            /// RupeeLoans has no NullValueHandling attribute, so under default settings a null
            /// value is written as "RupeeLoans": null instead of being dropped. A missing key on
            /// read leaves it null.
            /// </summary>
            public class TermLoansJSon
            {
                /// <summary>
                /// Int64 holds whole numbers only. Newtonsoft throws when it reads a JSON null into
                /// this non-nullable type, while a missing key leaves the default 0.
                /// </summary>
                public Int64 ForeignCurrency { get; set; }
                public RupeeLoansJSon RupeeLoans { get; set; }
                /// <summary>
                /// Stored, not computed. Setting ForeignCurrency to 100 and RupeeLoans.Total to 50
                /// leaves this at 0 until the caller assigns a value.
                /// </summary>
                public Int64 TotalTermLoans { get; set; }
            }
            /// <summary>
            /// Has the same three fields as RupeeLoansIAS further down but is a separate type, so
            /// one cannot be assigned to the other without copying field by field.
            /// </summary>
            public class RupeeLoansJSon
            {
                public Int64 FromBanks { get; set; }
                public Int64 FromOthers { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// With nothing set and default settings, this writes
            /// {"TradePayables":0,"Others":0,"TotalOthLtLiabilities":0}. Here the TradePayables key
            /// holds a plain number.
            /// </summary>
            public class OthLongTermLiablitiesJSon
            {
                public Int64 TradePayables { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalOthLtLiabilities { get; set; }
            }
            /// <summary>
            /// Holds only value-type amounts, so under default settings all three keys appear in
            /// the output even when they are 0.
            /// </summary>
            public class LongTermProvisionsJSon
            {
                public Int64 ProvEmpBenefits { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Each nested group is optional: a null group drops its key, while
            /// TotCurrLiabilitiesProvision is still written. Reading JSON that lacks a group such
            /// as TradePayables leaves that property null, so code walking this tree must
            /// null-check each group before reading its amounts.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                /// <summary>
                /// The attribute applies only to this property and overrides the serializer-wide
                /// null setting for it alone.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }
                /// <summary>
                /// Not derived from the four groups above; it keeps whatever value was assigned or
                /// read.
                /// </summary>
                public Int64 TotCurrLiabilitiesProvision { get; set; }
            }
            /// <summary>
            /// Only LoansRepaybleOnDemand can be absent from the output. The five amounts below it
            /// are written in every case under default settings.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public Int64 DepositsFrmRelatedParties { get; set; }
                public Int64 LoansAndAdv { get; set; }
                public Int64 OthLoansAndAdv { get; set; }
                public Int64 OthDeposits { get; set; }
                /// <summary>
                /// The class never adds LoansRepaybleOnDemand and the four amounts above into this
                /// total. It holds only the value set by the caller.
                /// </summary>
                public Int64 TotShortTrmBorrowings { get; set; }
            }
            /// <summary>
            /// Each amount is an independent property. FromBanks 10 and FrmNonBanking 5, with
            /// TotLoansRepaybleOnDemand left unset, serialize with a total of 0.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public Int64 FromBanks { get; set; }
                public Int64 FrmNonBanking { get; set; }
                public Int64 OthFinanceInst { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotLoansRepaybleOnDemand { get; set; }
            }
            /// <summary>
            /// The key TradePayables holds this object under CurrentLiabilitiesJSon but a plain
            /// number under OthLongTermLiablitiesJSon and FinancialLiabilitiesIAS, so a reader
            /// needs the parent to know the shape.
            /// </summary>
            public class TradePayablesJSon
            {
                public Int64 OSMoreThanOneYr { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalTradePayables { get; set; }
            }
            /// <summary>
            /// All members are scalar amounts. TotOthCurrLiabilities is stored like the rest, not
            /// summed.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {
                public Int64 CurrMatOnLTDebt { get; set; }
                public Int64 CurrMatFinanceOblg { get; set; }
                public Int64 AccrInterestNotDue { get; set; }
                public Int64 AccrInterest { get; set; }
                public Int64 IncRecvdAdvance { get; set; }
                public Int64 UnpaidDividend { get; set; }
                public Int64 AppMonyRecvdAllotSecurities { get; set; }
                public Int64 UnpaidMatDeposits { get; set; }
                public Int64 UnpaidMatureDebenture { get; set; }
                public Int64 OthPayables { get; set; }
                public Int64 TotOthCurrLiabilities { get; set; }
            }
            /// <summary>
            /// Like the other scalar-only groups, this one appears in full once its parent sets it,
            /// and disappears completely when CurrentLiabilitiesJSon.ShortTermProv is null.
            /// </summary>
            public class ShortTermProvJSon
            {
                public Int64 EmpBenefitProv { get; set; }
                public Int64 ITProvision { get; set; }
                public Int64 ProposedDividend { get; set; }
                public Int64 TaxOnDividend { get; set; }
                public Int64 OthProvision { get; set; }
                public Int64 TotShortTermProvisions { get; set; }
            }
            /// <summary>
            /// Both halves are optional on output. An instance with neither set serializes as {}.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }
            /// <summary>
            /// Mixes optional groups with the amounts NetDeferredTaxAssets and TotNonCurrAssets.
            /// With every group null, the output still carries those two keys.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                public Int64 NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                public Int64 TotNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Tangible and InTangible can each be absent independently. CapWrkProg,
            /// IntangibleAssetUnDev and TotFixedAsset are written regardless.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public Int64 CapWrkProg { get; set; }
                public Int64 IntangibleAssetUnDev { get; set; }
                public Int64 TotFixedAsset { get; set; }
            }
            /// <summary>
            /// Has the same layout as InTangibleJSon except that the second key is Depreciation
            /// instead of Amortization.
            /// </summary>
            public class TangibleJSon
            {
                public Int64 GrossBlock { get; set; }
                public Int64 Depreciation { get; set; }
                public Int64 ImpairmentLosses { get; set; }
                /// <summary>
                /// NetBlock is independent of the three fields above. Any relation between them
                /// must be set by the caller before serializing.
                /// </summary>
                public Int64 NetBlock { get; set; }
            }
            public class InTangibleJSon
            {
                public Int64 GrossBlock { get; set; }
                public Int64 Amortization { get; set; }
                public Int64 ImpairmentLosses { get; set; }
                public Int64 NetBlock { get; set; }
            }
            /// <summary>
            /// EquityInstruments is the only member that can be left out of the output. Every other
            /// member is a plain amount.
            /// </summary>
            public class NonCurrInvstmntsJSon
            {
                public Int64 InvInProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }
                public Int64 PreferenceShares { get; set; }
                public Int64 GovtOrTrustSecurities { get; set; }
                public Int64 DebenturesOrBonds { get; set; }
                public Int64 MutualFunds { get; set; }
                public Int64 InvstmntInPrtnrShipFirm { get; set; }
                public Int64 OtherInvstmnts { get; set; }
                public Int64 TotNonCurrInvstmnts { get; set; }
            }
            /// <summary>
            /// Has the same keys as Equityinstruments1JSon, so both produce identical JSON, but
            /// they are distinct C# types.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public Int64 ListedEquities { get; set; }
                public Int64 UnListedEquities { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// The optional LTLoanAdvDtls object sits beside the amounts rather than replacing
            /// them. Null details drop only that key.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public Int64 CapitalAdv { get; set; }
                public Int64 SecurityDeposits { get; set; }
                public Int64 LoanAdvRelatedParties { get; set; }
                public Int64 OthLoanAdv { get; set; }
                public Int64 TotLTLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }
            /// <summary>
            /// Has the same three fields as STLoanAdvDtlsJSon, kept as a separate type for the
            /// long-term side.
            /// </summary>
            public class LTLoanAdvDtlsJSon

            {
                public Int64 BusOrProf { get; set; }
                public Int64 NotForBusOrProf { get; set; }
                public Int64 ShareHolderUs2_22 { get; set; }
            }
            /// <summary>
            /// TotOthNonCurrAssets lives inside LTTradeReceivablesJSon rather than here, so it
            /// vanishes from the output whenever LTTradeReceivables is null.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
                public Int64 NonCurrAssetUs2_22 { get; set; }
            }
            /// <summary>
            /// Every instance is written with all four amounts. None of them is optional.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public Int64 Secured { get; set; }
                public Int64 Unsecured { get; set; }
                public Int64 Doubtful { get; set; }
                public Int64 TotOthNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Five optional groups and two always-written amounts. A reader of deserialized data
            /// must null-check each group.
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
                /// The key TotShortTermLoanAdv holds an object, not a number. Its numeric total is
                /// TotShrtTermLoans inside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotShortTermLoanAdvJSon TotShortTermLoanAdv { get; set; }
                public Int64 OtherCurrAssets { get; set; }
                public Int64 TotCurrAssets { get; set; }
            }
            /// <summary>
            /// Has the same keys as NonCurrInvstmntsJSon except InvInProperty. The key
            /// EquityInstruments here is typed Equityinstruments1JSon, yet its JSON matches the
            /// non-current one.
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
            public class Equityinstruments1JSon
            {
                public Int64 ListedEquities { get; set; }
                public Int64 UnListedEquities { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// TotInventries is independent of the seven amounts above and is written as assigned.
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
                public Int64 TotInventries { get; set; }
            }
            /// <summary>
            /// A scalar-only group. The whole object is omitted when
            /// CurrentAssetsJSon.TradeReceivables is null.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public Int64 OSMoreThanSixMonths { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalTradeReceivables { get; set; }
            }

            /// <summary>
            /// Five independent amounts. TotCashNCashEquivalents is not computed from the other
            /// four.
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
            /// STLoanAdvDtls is optional, while the three amounts are written whenever this object
            /// itself is present.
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
            /// Identical in shape to LTLoanAdvDtlsJSon but referenced only from
            /// TotShortTermLoanAdvJSon.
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
                /// Neither EquityAndLiablities nor Assets carries NullValueHandling.Ignore, so
                /// under default settings an unset value is written as null rather than left out.
                /// TotalAssets sits at this root level.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                public Int64 TotalAssets { get; set; }
                public partial class EquityAndLiablitiesIAS
                {
                    /// <summary>
                    /// Equity and Liabilities are also written as null when unset. Only the groups
                    /// inside LiabilitiesIAS are dropped when null.
                    /// </summary>
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }
                    /// <summary>
                    /// Nesting these types inside one another changes only their C# names, for
                    /// example PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS. The JSON follows
                    /// property nesting alone.
                    /// </summary>
                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }
                        public class EquityShareCapitalIAS
                        {
                            public Int64 Authorised { get; set; }
                            public Int64 IssuedSubsPaidUp { get; set; }
                            public Int64 SubscribedNotFullyPaid { get; set; }
                            public Int64 TotShareCapital { get; set; }
                        }
                        /// <summary>
                        /// TotalEquity sits inside this object, so in JSON it appears under
                        /// OtherEquityReserv, not beside EquityShareCapital.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public Int64 CapRedempResr { get; set; }
                            public Int64 DebunRedResr { get; set; }
                            public Int64 ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// A null list drops the key, but an empty list is still written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            /// <summary>
                            /// Independent of the list. Entries of 40 and 60 leave OthersTotal at 0
                            /// until the caller assigns it.
                            /// </summary>
                            public Int64 OthersTotal { get; set; }
                            public Int64 TotalOtherResrv { get; set; }
                            public Int64 RetainedEarngs { get; set; }
                            public Int64 TotResrNRetEar { get; set; }
                            public Int64 TotalEquity { get; set; }
                            /// <summary>
                            /// OthersDesc has no attribute, so under default settings a null
                            /// description is written as null.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }
                                public Int64 OthersAmount { get; set; }
                            }
                        }
                    }
                    public partial class LiabilitiesIAS
                    {
                        /// <summary>
                        /// Both groups here are omitted when null, unlike the Equity and
                        /// Liabilities properties that lead to them.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }
                        /// <summary>
                        /// FinancialLiabilities, Provisions and OtherNonCurLiabilites have no
                        /// Ignore attribute, so each is written as null when unset.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public ProvisionsIAS Provisions { get; set; }
                            public Int64 DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public Int64 TotalNonCurrLiab { get; set; }
                            /// <summary>
                            /// OthersTotal and TotalProvisions are stored values. Adding entries to
                            /// OthersProvisions changes neither.
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public Int64 ProvEmpBenefits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalProvisions { get; set; }
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                            /// <summary>
                            /// TotalLTBorrowings is not computed from the amounts or nested groups
                            /// around it. TradePayables here is a number, not an object.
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
                                /// A scalar-only group. When unset it appears as "BondsDebentures":
                                /// null because its property carries no Ignore attribute.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public Int64 ForeignCurrency { get; set; }
                                    public Int64 Rupee { get; set; }
                                    public Int64 Total { get; set; }
                                }
                                /// <summary>
                                /// Mirrors TermLoansJSon key for key, so both produce the same
                                /// JSON, but they are separate types that cannot be assigned to
                                /// each other.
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
                            /// The OthersNonCurrLiab list is optional on output, while Advances,
                            /// OthersTotal and TotalOthNonCurrLiab are always written.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {
                                public Int64 Advances { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }  
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalOthNonCurrLiab { get; set; }
                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                            }
                        }
                        public partial class CurrentLiabilitiesIAS
                        {
                            
                            /// <summary>
                            /// The two financial groups, OtherCuurLiabilities and Provosions are
                            /// each dropped when null. TottalFinancialLiab, CurrTaxLiabilities and
                            /// the two totals below are written regardless.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
                            public Int64 TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public Int64 CurrTaxLiabilities { get; set; }
                            public Int64 TotalCurrentLiab { get; set; }
                            /// <summary>
                            /// This total is serialized inside CurrentLiabilities, so its path is
                            /// EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab.
                            /// It is absent whenever CurrentLiabilities is null.
                            /// </summary>
                            public Int64 TotalEquityLiab { get; set; }
                            /// <summary>
                            /// TradePayables follows TotalBorrowings as another independent amount.
                            /// None of these fields is summed by the class.
                            /// </summary>
                            public class FinancialLiabBorrowingsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
                                public Int64 LoansFrmRelatedParties { get; set; }
                                public Int64 Deposits { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotalBorrowings { get; set; }
                                public Int64 TradePayables { get; set; }
                                /// <summary>
                                /// One entry per described loan. OthersTotal on the parent is not
                                /// updated from these amounts.
                                /// </summary>
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// Has three fields, fewer than LoansRepaybleOnDemandJSon, so the
                                /// two types do not map one to one.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public Int64 FromBanks { get; set; }
                                    public Int64 FrmOtherParties { get; set; }
                                    public Int64 TotLoansRepaybleOnDemand { get; set; }
                                }
                            }
                            public partial class OthFinancialLiabilitiesIAS
                            {
                                public Int64 CurrMatOnLTDebt { get; set; }
                                public Int64 CurrMatFinanceOblg { get; set; }
                                public Int64 AccrInterest { get; set; }
                                public Int64 UnpaidDividend { get; set; }
                                public Int64 AppMonyRecvdAllotSecurities { get; set; }
                                public Int64 UnpaidMatDeposits { get; set; }
                                public Int64 UnpaidMatureDebenture { get; set; }
                                /// <summary>
                                /// A null list is omitted and an empty list is written as [].
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List< OthPayablesIAS > OthPayables { get; set; }
                                public Int64 OthersTotal { get; set; }
                                public Int64 TotOthFinancialLiab { get; set; }
                                public partial class OthPayablesIAS
                                {
                                    /// <summary>
                                    /// Each entry carries only a text description and no amount
                                    /// field. OthersTotal on the parent is the only amount kept for
                                    /// this group.
                                    /// </summary>
                                    public string OthersDesc { get; set; }                                    
                                }
                            }
                        }
                    }
                }
            }
        }
    }
}
