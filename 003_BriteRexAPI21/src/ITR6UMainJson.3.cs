/*
 * Declares plain data classes that Newtonsoft.Json maps to and from nested JSON objects. They hold
 * a few flat groups of long amounts and a deep tree rooted at PARTA_BSIndASJSon, whose properties
 * nest Equity, Liabilities and Assets objects. There are no methods: the serializer reads and
 * writes only the public getters and setters, so the nesting of properties sets each JSON path,
 * while a nested class declaration only scopes a type name. Reference properties marked
 * NullValueHandling.Ignore drop out of the output when null, and every long is written, as 0 if
 * never set. Totals are stored exactly as assigned, since nothing here sums their parts.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;


#pragma warning disable 1591

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Groups long amounts with one optional nested object. With no PropertyName given, the
            /// default resolver uses each C# property name as the JSON key, so renaming a property
            /// changes the key it reads and writes.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                /// <summary>
                /// When EquityInstruments is null, serializing leaves the key out entirely instead
                /// of writing null. When reading, a JSON null is skipped, so the property keeps its
                /// default of null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                /// <summary>
                /// Non-nullable long. A missing key leaves 0. Under default settings a JSON null
                /// here fails deserialization, because the attribute that lets a null pass is only
                /// placed on reference properties in these classes.
                /// </summary>
                public long PreferenceShares { get; set; } 
                public long GovtOrTrustSecurities { get; set; } 
                public long DebenturesOrBonds { get; set; } 
                public long MutualFunds { get; set; } 
                public long InvstmntInPrtnrShipFirm { get; set; } 
                public long OtherInvstmnts { get; set; } 
                /// <summary>
                /// Stored as given. No member adds up the six amounts above or the nested Total, so
                /// a caller that sets only the parts will see 0 written here.
                /// </summary>
                public long TotCurrInvstmnts { get; set; } 
            }
            /// <summary>
            /// The Total key sits beside ListedEquities and UnListedEquities. It is not derived
            /// from them: setting 300 and 200 and leaving Total untouched writes Total as 0.
            /// </summary>
            public class Equityinstruments1JSon
            {
                public long ListedEquities { get; set; } 
                public long UnListedEquities { get; set; } 
                public long Total { get; set; } 
            }
            
            /// <summary>
            /// A flat set of long amounts with no nested objects. Each property is written on every
            /// serialization, whether or not it was set.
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
                /// A caller-supplied figure that holds whatever value it is given. It is not kept
                /// in step with the seven amounts above it.
                /// </summary>
                public long TotInventries { get; set; } 
            }
            /// <summary>
            /// TotalTradeReceivables is independent of OSMoreThanSixMonths and Others. Any relation
            /// between the three must be kept by whoever fills the object.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; } 
                public long Others { get; set; } 
                public long TotalTradeReceivables { get; set; } 
            }
            /// <summary>
            /// All five longs serialize unconditionally. TotCashNCashEquivalents is a separate
            /// stored value and is not computed from the other four.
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
            /// Holds long amounts plus an optional breakdown object. TotShrtTermLoans is stored,
            /// not summed.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public long LoanAdv { get; set; } 
                public long Others { get; set; } 
                public long TotShrtTermLoans { get; set; } 
                /// <summary>
                /// A null breakdown leaves the STLoanAdvDtls key out of the output. The long
                /// amounts above are written regardless.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }
            }
            /// <summary>
            /// The nested breakdown object for TotShortTermLoanAdvJSon. Its three longs are written
            /// whenever the parent's STLoanAdvDtls is non-null.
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
                /// No NullValueHandling on this property or on Assets. If left null, each is
                /// written as an explicit JSON null rather than omitted, and nothing here creates
                /// either object.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// The only key at this level besides the two nested objects. Like every total
                /// here, it is assigned by the caller.
                /// </summary>
                public long TotalAssets { get; set; } 
                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }
                    /// <summary>
                    /// A class declared inside another adds no JSON key. Only the properties Equity
                    /// and Liabilities above create the Equity and Liabilities objects under
                    /// EquityAndLiablities.
                    /// </summary>
                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }
                        /// <summary>
                        /// Four long amounts. TotShareCapital is stored independently of
                        /// Authorised, IssuedSubsPaidUp and SubscribedNotFullyPaid.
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
                            /// A null list is omitted from the output. An empty list is written as
                            /// [], and each element becomes an object with OthersDesc and
                            /// OthersAmount keys.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            /// <summary>
                            /// Each of the several description-and-amount pairs in this file is its
                            /// own nested type. Elements of one list type cannot be placed in
                            /// another list even though the shapes match.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                /// <summary>
                                /// No NullValueHandling attribute here, so a null description is
                                /// written as "OthersDesc": null.
                                /// </summary>
                                public String OthersDesc { get; set; }
                                public long OthersAmount { get; set; }
                            }
                            /// <summary>
                            /// Not summed from OtherResrvDtls. With entries of 100 and 250,
                            /// OthersTotal still holds whatever was assigned, or 0 if nothing was.
                            /// </summary>
                            public long OthersTotal { get; set; } 
                            public long TotalOtherResrv { get; set; } 
                            public long RetainedEarngs { get; set; } 
                            public long TotResrNRetEar { get; set; } 
                            /// <summary>
                            /// TotalEquity is declared inside OtherEquityReservIAS, so in JSON it
                            /// appears under EquityAndLiablities.Equity.OtherEquityReserv, not
                            /// directly under Equity.
                            /// </summary>
                            public long TotalEquity { get; set; } 
                        }
                    }

                    public class LiabilitiesIAS
                    {
                        /// <summary>
                        /// Both liability groups are optional. A null group drops its key, so a
                        /// document may carry either, both or neither.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }
                        public class NonCurrLiabilitiesIAS
                        {
                            /// <summary>
                            /// Has no attribute, so a null FinancialLiabilities is written as null
                            /// inside NonCurrLiabilities.
                            /// </summary>
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public class FinancialLiabilitiesIAS
                            {
                                public BondsDebenturesIAS BondsDebentures { get; set; }
                                /// <summary>
                                /// ForeignCurrency and Rupee sit beside a stored Total. Nothing
                                /// keeps Total equal to their sum.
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
                                    /// RupeeLoans is another nested object without
                                    /// NullValueHandling. Left null, it appears as "RupeeLoans":
                                    /// null under TermLoans.
                                    /// </summary>
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; } 
                                        public long FromOthers { get; set; } 
                                        public long Total { get; set; } 
                                    }
                                    /// <summary>
                                    /// TotalTermLoans comes after the RupeeLoans object in the JSON
                                    /// and is not derived from ForeignCurrency or RupeeLoans.Total.
                                    /// </summary>
                                    public long TotalTermLoans { get; set; } 
                                }
                                public long DeferredPymtLiabilities { get; set; } 
                                public long Deposits { get; set; } 
                                public long LoansReltdParties { get; set; } 
                                public long LongTermMaturities { get; set; } 
                                public long LiabilityComp { get; set; } 
                                public long OtherLoans { get; set; } 
                                /// <summary>
                                /// TotalLTBorrowings and the two properties after it are keys of
                                /// FinancialLiabilities itself, not of TermLoans, because they
                                /// follow the closing brace of TermLoansIAS.
                                /// </summary>
                                public long TotalLTBorrowings { get; set; } 
                                public long TradePayables { get; set; } 
                                public long OtherFinancialLiab { get; set; } 
                            }

                            /// <summary>
                            /// Provisions has no attribute, so a null value is written as null,
                            /// unlike the list inside it.
                            /// </summary>
                            public ProvisionsIAS Provisions { get; set; }
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; } 
                                /// <summary>
                                /// The list key is left out when null. Entries serialize as
                                /// OthersDesc and OthersAmount pairs, and their amounts are not
                                /// added into OthersTotal.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }

                                public class OthersProvisionsJson
                                {
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotalProvisions { get; set; } 
                            }
                            /// <summary>
                            /// Declared directly on NonCurrLiabilitiesIAS, so this key sits beside
                            /// FinancialLiabilities, Provisions and OtherNonCurrLiabilites.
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
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotalOthNonCurrLiab { get; set; } 
                            }
                            /// <summary>
                            /// TotalNonCurrLiab is the last key in NonCurrLiabilities and holds the
                            /// value assigned to it. It is not computed from the nested groups.
                            /// </summary>
                            public long TotalNonCurrLiab { get; set; } 
                        }
                        public class CurrentLiabilitiesIAS
                        {
                            /// <summary>
                            /// An optional object. When null, the whole FinancialLiabBorrowings
                            /// subtree, including TradePayables, is omitted.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }

                            public class FinancialLiabBorrowingsIAS
                            {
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
                                /// <summary>
                                /// A null BrwngOtherLoans list is omitted. OthersTotal and
                                /// TotalBorrowings below are independent stored values.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public class BrwngOtherLoansIAS
                                {
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotalBorrowings { get; set; } 
                                public long TradePayables { get; set; } 
                            }
                            /// <summary>
                            /// A null OthFinancialLiabilities omits its seven amounts, its
                            /// OthPayables list and both of its totals together.
                            /// </summary>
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
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }
                                public class OthPayablesIAS
                                {
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotOthFinancialLiab { get; set; } 
                            }
                            /// <summary>
                            /// A key of CurrentLiabilities itself, stored as given. It is not
                            /// summed from FinancialLiabBorrowings or OthFinancialLiabilities.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; } 

                            /// <summary>
                            /// When null, the OtherCuurLiabilities key is dropped from
                            /// CurrentLiabilities.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            public class OtherCuurLiabilitiesIAS
                            {
                                public long RevenueRecvdAdvance { get; set; } 
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }
                                public class OtherAdvanceIAS
                                {
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// OthersAdvTotal belongs to the OtherAdvance list and OthersTotal
                                /// to the Others list. Each is set separately, and neither is
                                /// computed from its entries.
                                /// </summary>
                                public long OthersAdvTotal { get; set; }
                                /// <summary>
                                /// The second optional list in the same object. Its element type is
                                /// distinct from OtherAdvanceIAS even though both have the same two
                                /// properties.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }
                                public class OthersIAS
                                {
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotalOthCurrLiab { get; set; } 
                            }
                            /// <summary>
                            /// Optional provisions object within current liabilities, omitted when
                            /// null. It is a different type from ProvisionsIAS under
                            /// NonCurrLiabilities.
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
                                    public String OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long OthersTotal { get; set; } 
                                public long TotalProvosions { get; set; } 
                            }
                            public long CurrTaxLiabilities { get; set; } 
                            /// <summary>
                            /// Stored total for CurrentLiabilities. It holds only what the caller
                            /// assigns.
                            /// </summary>
                            public long TotalCurrentLiab { get; set; } 
                            /// <summary>
                            /// TotalEquityLiab is declared inside CurrentLiabilitiesIAS, so its
                            /// JSON path is
                            /// EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab.
                            /// If CurrentLiabilities is null, this key is not written at all.
                            /// </summary>
                            public long TotalEquityLiab { get; set; } 
                        }
                    }
                }
                public partial class AssetsIAS
                {
                    /// <summary>
                    /// A null NonCurrAssets drops the key, and with it everything nested below,
                    /// including FinancialAssets and TotalNonCurrntAsst.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    /// <summary>
                    /// CurrentAssets is typed CurrentAssetsIAS. The shape of that type decides what
                    /// appears under this key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }
                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// Optional, and the parent of the FinancialAssets object as well as of the
                        /// block amounts.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }
                        public partial class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Each group of gross, depreciation or amortisation, impairment and
                            /// net figures is stored as given. With GrossBlock 1000, Depreciation
                            /// 200 and ImpairmentLosses 50 set and NetBlock untouched, NetBlock is
                            /// written as 0.
                            /// </summary>
                            public long GrossBlock { get; set; } 
                            public long Depreciation { get; set; } 
                            public long ImpairmentLosses { get; set; } 
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; } 
                            public long InvstPropGrossBlock { get; set; } 
                            public long InvstPropDepreciation { get; set; }
                            public long InvstPropImprLosses { get; set; } 
                            public long InvstPropNetBlock { get; set; } 
                            public long GoodWlGrossBlock { get; set; }
                            public long GoodWlImprLosses { get; set; } 
                            public long GoodWlNetBlock { get; set; } 
                            public long OthIntAstGrossBlock { get; set; }
                            public long OthIntAstAmortisation { get; set; } 
                            public long OthIntAstImprLosses { get; set; } 
                            public long OthIntAstNetBlock { get; set; }
                            public long IntAstUndrDevlpmnt { get; set; } 
                            public long BioAstGrossBlock { get; set; } 
                            public long BioAstImprLosses { get; set; }
                            public long BioAstNetBlock { get; set; } 
                            /// <summary>
                            /// Because this property is declared on PropertyPlantEquipIAS,
                            /// FinancialAssets appears inside the PropertyPlantEquip object. A null
                            /// PropertyPlantEquip therefore also removes FinancialAssets.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }
                            public partial class FinancialAssetsIAS
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }
                                /// <summary>
                                /// Holds eight long amounts, an optional list and two totals.
                                /// Neither OthersTotal nor TotalNonCurrentInvst is derived from the
                                /// others.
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
                                    /// <summary>
                                    /// A null OtherInvestment list is omitted, while an empty one
                                    /// is written as []. List order is kept in the JSON array.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    public class OtherInvestmentIAS
                                    {
                                        public String OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    public long OthersTotal { get; set; } 
                                    public long TotalNonCurrentInvst { get; set; } 
                                }
                                
                                
                                /// <summary>
                                /// Optional receivables object. Omitted when null, otherwise its
                                /// four longs are written, including a stored TotalTradeReceivbls.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; } 
                                    public long UnSecuredConsGoods { get; set; } 
                                    public long Doubtful { get; set; } 
                                    public long TotalTradeReceivbls { get; set; } 
                                }
                                /// <summary>
                                /// A null Loans value drops all of SecurityDepsts through
                                /// LoansToShrHolders along with the OtherLoans list.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }
                                public class LoansIAS
                                {
                                    public long SecurityDepsts { get; set; } 
                                    public long LoansRltdParties { get; set; } 
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    public class OtherLoansIAS
                                    {
                                        public String OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    public long OthersTotal { get; set; } 
                                    /// <summary>
                                    /// TotalLoans is followed by three further amounts that are
                                    /// independent stored values. None of them is computed from the
                                    /// others.
                                    /// </summary>
                                    public long TotalLoans { get; set; } 
                                    public long LoansBPPurpose { get; set; } 
                                    public long LoansNotBPPurpose { get; set; } 
                                    public long LoansToShrHolders { get; set; } 
                                }
                                /// <summary>
                                /// Optional object. DefrdTaxAsst lives inside it, so a null
                                /// OtherFinacialAssets also omits DefrdTaxAsst.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; } 
                                    public long OtherDeposits { get; set; } 
                                    public long TotalOthFinancialAsst { get; set; } 
                                    public long DefrdTaxAsst { get; set; } 
                                }
                                /// <summary>
                                /// OtherNonCurrentAssets is a property of FinancialAssetsIAS, so
                                /// its path runs through PropertyPlantEquip.FinancialAssets.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }
                                public partial class OtherNonCurrentAssetsIAS
                                {
                                    public long CapitalAdvanc { get; set; } 
                                    public long AdvancOthCapital { get; set; } 
                                    /// <summary>
                                    /// The list key is left out when null. OthersTotal and
                                    /// TotalNonCurrAsst below are stored separately from it.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }
                                    public partial class OtherNonCurrAsstIAS
                                    {
                                        public String OthersDesc { get; set; }
                                    }
                                    public long OthersTotal { get; set; } 
                                    public long TotalNonCurrAsst { get; set; } 
                                    public long NonCurrAsstDueShrHldr { get; set; } 
                                }
                                /// <summary>
                                /// Declared on FinancialAssetsIAS after OtherNonCurrentAssets, so
                                /// it is written inside FinancialAssets. It holds only what is
                                /// assigned to it.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; } 
                            }
                        }
                    }
                }
            }
        }
    }
}
