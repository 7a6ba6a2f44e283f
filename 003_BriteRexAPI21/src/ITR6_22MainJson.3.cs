/*
 * Declares the nested data shapes that Newtonsoft.Json maps to and from the balance-sheet parts of
 * an ITR JSON document: long-term and short-term loans and advances, other non-current assets,
 * current assets, and the PARTA_BSIndASJSon tree of equity, liabilities and assets. The classes
 * hold data and no behaviour, and the serializer reads and writes them. Each auto-property becomes
 * a JSON key spelled exactly like the property, and each nested object becomes a nested JSON
 * object. Amounts are Int64 values that default to 0, so they are always written. Object and list
 * properties marked with NullValueHandling.Ignore are left out of the output when null. No member
 * computes or checks a total; each total holds only what a caller assigns.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;



namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class EquityInstrumentsJSon
            {
                /// <summary>
                /// Like every amount here, this is an auto-property that holds exactly what was
                /// assigned or read. It stays 0 when the input JSON has no Total key.
                /// </summary>
                public Int64 Total { get; set; }
            }

            /// <summary>
            /// The four amount lines and TotLTLoanAdv are independent fields. For example, setting
            /// CapitalAdv = 100 and SecurityDeposits = 50 while leaving TotLTLoanAdv alone still
            /// serializes TotLTLoanAdv as 0.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                /// <summary>
                /// Int64 amounts accept whole numbers up to about 9.2 × 10^18. A JSON number beyond
                /// that makes deserialization fail rather than wrap around.
                /// </summary>
                public Int64 CapitalAdv { get; set; }
                public Int64 SecurityDeposits { get; set; }
                public Int64 LoanAdvRelatedParties { get; set; }
                public Int64 OthLoanAdv { get; set; }
                public Int64 TotLTLoanAdv { get; set; }

                /// <summary>
                /// When LTLoanAdvDtls is null, the key is left out of the output rather than
                /// written as null. It is also null after reading input that lacks it, so readers
                /// must null-check it before reaching its fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }
            }

            /// <summary>
            /// This has the same three-field shape as STLoanAdvDtlsJSon but is a separate type, so
            /// one cannot be assigned to the other's property without copying the values.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public Int64 BusOrProf { get; set; }
                public Int64 NotForBusOrProf { get; set; }
                /// <summary>
                /// The key is written exactly as ShareHolderUs2_22, as with every property here.
                /// Renaming any property changes the JSON key that the other side sees.
                /// </summary>
                public Int64 ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// Others, Total and NonCurrAssetUs2_22 are always present in the output as numbers.
            /// The LTTradeReceivables sub-object appears only when it is set.
            /// </summary>
            public  class OthNonCurrAssetsJSon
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
                /// This sits inside the trade-receivables sub-object, so on output it vanishes
                /// together with LTTradeReceivables when that parent is null.
                /// </summary>
                public Int64 TotOthNonCurrAssets { get; set; }
            }

          

            /// <summary>
            /// The five sub-objects are optional and are left out when null, while OtherCurrAssets
            /// and TotCurrAssets are plain numbers. For example, with only Inventories set, the
            /// output carries Inventories, OtherCurrAssets and TotCurrAssets and has no keys for
            /// the other four groups.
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
                /// <summary>
                /// A single figure with no breakdown object, unlike the groups above it.
                /// </summary>
                public Int64 OtherCurrAssets { get; set; }
                public Int64 TotCurrAssets { get; set; }
            }
            public class  CurrInvstmntsJSon
            {
                /// <summary>
                /// The JSON key is EquityInstruments, but the type is Equityinstruments1JSon, with
                /// listed and unlisted lines, not the EquityInstrumentsJSon declared above.
                /// Changing the type changes which keys are read and written beneath this key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                public Int64 PreferenceShares { get; set; }
                public Int64 GovtOrTrustSecurities { get; set; }
                public Int64 DebenturesOrBonds { get; set; }
                public Int64 MutualFunds { get; set; }
                public Int64 InvstmntInPrtnrShipFirm { get; set; }
                public Int64 OtherInvstmnts { get; set; }
                /// <summary>
                /// TotCurrInvstmnts is stored as given and is not derived from the lines above it.
                /// </summary>
                public Int64 TotCurrInvstmnts { get; set; }
            }

            public class Equityinstruments1JSon
            {
                public Int64 ListedEquities { get; set; }
                public Int64 UnListedEquities { get; set; }
                public Int64 Total { get; set; }
            }

            /// <summary>
            /// None of these fields is optional, so every field is written. An untouched
            /// Inventories object serializes as eight zeros.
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
            /// These are three numbers only. A key absent from the input leaves its field at 0,
            /// which cannot be told apart from an explicit 0.
            /// </summary>
            public class TradeReceivablesJSon
            {

                public Int64 OSMoreThanSixMonths { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalTradeReceivables { get; set; }
            }
            public class CashNCashEquivalentsJSon
            {
                public Int64 BalWithBanks { get; set; }
                public Int64 ChequesDrafts { get; set; }
                public Int64 CashInHand { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotCashNCashEquivalents { get; set; }
            }

            /// <summary>
            /// Unlike the other current-asset groups, this one nests a further optional details
            /// object after its total.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public Int64 LoanAdv { get; set; }

                public Int64 Others { get; set; }

                public Int64 TotShrtTermLoans { get; set; }

                /// <summary>
                /// Left out of the output when null, like LTLoanAdvDtls in the long-term block.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
            }

            public class STLoanAdvDtlsJSon
            {
                public Int64 BusOrProf { get; set; }
                public Int64 NotForBusOrProf { get; set; }
                public Int64 ShareHolderUs2_22 { get; set; }
            }

            public partial class  PARTA_BSIndASJSon
            {
                /// <summary>
                /// EquityAndLiablities and Assets carry no NullValueHandling setting. With default
                /// serializer settings, a null here is written as an explicit null rather than
                /// dropped.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// TotalAssets sits on the outer object, while TotalEquityLiab lives deep under
                /// EquityAndLiablities.Liabilities.CurrentLiabilities. A document whose
                /// CurrentLiabilities is null therefore carries no TotalEquityLiab key at all on
                /// output.
                /// </summary>
                public Int64 TotalAssets { get; set; }

                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }


                    public class EquityIAS
                    {
                        /// <summary>
                        /// Neither EquityShareCapital nor OtherEquityReserv has a default instance.
                        /// Code reaching Equity.EquityShareCapital.TotShareCapital must null-check
                        /// every level.
                        /// </summary>
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }

                        public class EquityShareCapitalIAS
                        {
                            public Int64 Authorised { get; set; }
                            public Int64 IssuedSubsPaidUp { get; set; }
                            public Int64 SubscribedNotFullyPaid { get; set; }
                            public Int64 TotShareCapital { get; set; }

                        }

                        public class OtherEquityReservIAS
                        {
                            public Int64 CapRedempResr { get; set; }

                            public Int64 DebunRedResr { get; set; }

                            public Int64 ShareOptOSAmount { get; set; }

                            /// <summary>
                            /// Free-text reserve lines are kept as description and amount pairs. A
                            /// null list is left out of the output and an empty list is written as
                            /// []. OthersTotal is a separate stored figure, not derived from this
                            /// list.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            public Int64 OthersTotal { get; set; }
                            public Int64 TotalOtherResrv { get; set; }
                            public Int64 RetainedEarngs { get; set; }
                            public Int64 TotResrNRetEar { get; set; }
                            /// <summary>
                            /// TotalEquity is kept inside the reserves object, so in the JSON it
                            /// sits under OtherEquityReserv, not beside EquityShareCapital.
                            /// </summary>
                            public Int64 TotalEquity { get; set; }

                            /// <summary>
                            /// Each description and amount class in this tree is its own type, even
                            /// where the shapes match. A list of one type therefore cannot be
                            /// assigned to another type's property.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                /// <summary>
                                /// OthersDesc has no NullValueHandling setting, so under default
                                /// settings a null description is written as null.
                                /// </summary>
                                public string OthersDesc { get; set; }
                                public Int64 OthersAmount { get; set; }
                            }
                        }

                    }

                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        public class NonCurrLiabilitiesIAS
                        {
                            /// <summary>
                            /// FinancialLiabilities, Provisions and OtherNonCurLiabilites have no
                            /// null-handling attribute, unlike the optional blocks around them, so
                            /// they appear as null when not set.
                            /// </summary>
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }

                            public ProvisionsIAS Provisions { get; set; }
                            /// <summary>
                            /// DefrdTaxCurrLiabilites keeps its declared spelling as the JSON key,
                            /// even though it sits in the non-current block.
                            /// </summary>
                            public Int64 DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public Int64 TotalNonCurrLiab { get; set; }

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
                                /// <summary>
                                /// TotalLTBorrowings, TradePayables and OtherFinancialLiab are
                                /// independent stored numbers, and none is summed from the others.
                                /// </summary>
                                public Int64 TotalLTBorrowings { get; set; }
                                public Int64 TradePayables { get; set; }
                       
                                public Int64 OtherFinancialLiab { get; set; }

                                public class BondsDebenturesIAS
                                {
                                    public Int64 ForeignCurrency { get; set; }
                                    public Int64 Rupee { get; set; }
                                    public Int64 Total { get; set; }
                                }

                                public class TermLoansIAS
                                {
                                    public Int64 ForeignCurrency { get; set; }
                                    /// <summary>
                                    /// RupeeLoans nests a third level. Before reading
                                    /// TermLoans.RupeeLoans.FromBanks, a reader must null-check
                                    /// both TermLoans and RupeeLoans, since neither is created by
                                    /// default.
                                    /// </summary>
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

                        /// <summary>
                        /// TottalFinancialLiab, CurrTaxLiabilities, TotalCurrentLiab and
                        /// TotalEquityLiab are plain numbers beside four optional groups. Their
                        /// keys keep the exact spelling declared here.
                        /// </summary>
                        public class CurrentLiabilitiesIAS
                        {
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
                            public Int64 TotalEquityLiab { get; set; }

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

                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public Int64 OthersAmount { get; set; }
                                }

                                public class LoansRepaybleOnDemandIAS
                                {
                                    public Int64 FromBanks { get; set; }
                                    public Int64 FrmOtherParties { get; set; }
                                    public Int64 TotLoansRepaybleOnDemand { get; set; }
                                }
                            }

                            /// <summary>
                            /// Seven fixed payable lines are followed by a free-form OthPayables
                            /// list and two stored totals.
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
                            /// This holds two separate free-form lists, OtherAdvance and Others,
                            /// plus two stored totals, OthersAdvTotal and OthersTotal. Neither
                            /// total is derived from the lists.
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

                            public class ProvosionsIAS
                            {
                                /// <summary>
                                /// ProvosionEmpBenft, Provosions and TotalProvosions keep their
                                /// declared spelling as JSON keys. Input keyed differently stays
                                /// unread, leaving 0 or null.
                                /// </summary>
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
                    /// Both asset groups are optional, so an AssetsIAS with neither set serializes
                    /// as an empty object {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }

                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// PropertyPlantEquipIAS also holds FinancialAssets, so in this tree the
                        /// financial assets sit under PropertyPlantEquip rather than beside it. A
                        /// null PropertyPlantEquip drops them from the output too.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        public partial class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Most asset kinds here come as gross-block, reduction and net-block
                            /// fields, and none is derived. For example, GrossBlock 1000 and
                            /// Depreciation 200 with NetBlock unset still serialize NetBlock as 0.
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

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }

                            public partial class FinancialAssetsIAS
                            {

                                /// <summary>
                                /// These five groups are optional and each is left out when null.
                                /// TotalNonCurrntAsst is always written.
                                /// </summary>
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
                                public Int64 TotalNonCurrntAsst { get; set; }

                                public partial class InvestmentsIAS
                                {
                                
                                    /// <summary>
                                    /// ListedEquities, UnListedEquities and Total repeat the
                                    /// Equityinstruments1JSon fields inline instead of nesting them
                                    /// under an EquityInstruments object. The JSON shape therefore
                                    /// differs between the two places.
                                    /// </summary>
                                    public Int64 ListedEquities { get; set; }
                                    public Int64 UnListedEquities { get; set; }
                                    public Int64 Total { get; set; }
                                    public Int64 InvstPrfShares { get; set; }
                                    public Int64 InvstGovtTrust { get; set; }
                                    public Int64 InvstInDebenture { get; set; }
                                    public Int64 InvstInMutualFunds { get; set; }
                                    public Int64 InvstInPartnershpFirm { get; set; }


                                    /// <summary>
                                    /// The OtherInvestment list is left out of the output when
                                    /// null. OthersTotal below is stored separately from it.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    public Int64 OthersTotal { get; set; }
                                }
                            }
                        }
                    }
                }
            }
        }
    }
}
