/*
 * Declares plain data classes that Newtonsoft.Json turns to and from a nested JSON document of
 * amounts. The amounts are grouped into investments, loans and advances, receivables, current
 * assets, and an equity, liabilities and assets tree. No class holds logic. Every amount is a
 * settable long that defaults to 0, and every subtotal or total is its own stored property, so
 * whatever fills these objects must compute and set the totals itself. Sections marked
 * NullValueHandling.Ignore vanish from the output when null and stay null when absent from the
 * input. Plain long fields are always written. Each JSON key is the C# property name as spelled,
 * so renaming a property changes the document.
 */
using Newtonsoft.Json;
using System.Collections.Generic;



namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class NonCurrInvstmntsJSon
            {
                /// <summary>
                /// NonCurrInvstmntsJSon is declared partial, so other declarations of it can add
                /// members to the same JSON object. The three longs here have no null handling to
                /// apply and are written even when they are 0.
                /// </summary>
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                /// <summary>
                /// TotNonCurrInvstmnts is stored, not summed. With InvstmntInPrtnrShipFirm 400 and
                /// OtherInvstmnts 100, it still reads 0 until a caller sets it to 500.
                /// </summary>
                public long TotNonCurrInvstmnts { get; set; }
            }

            /// <summary>
            /// EquityInstrumentsJSon has the same three fields as Equityinstruments1JSon below, but
            /// the two are distinct types. A value of one cannot be assigned to a property typed as
            /// the other without copying its fields across.
            /// </summary>
            public class EquityInstrumentsJSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                /// <summary>
                /// Total is not derived from the two fields above. With ListedEquities 500 and
                /// UnListedEquities 300, Total is serialized as 0 unless it is set to 800.
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>
            /// LongTrmLoanAdvJSon holds four always-written amounts, a stored total and an optional
            /// breakdown object.
            /// </summary>
            public class LongTrmLoanAdvJSon
            {
                public long CapitalAdv { get; set; }
                public long SecurityDeposits { get; set; }
                public long LoanAdvRelatedParties { get; set; }
                public long OthLoanAdv { get; set; }
                /// <summary>
                /// TotLTLoanAdv is an independent field; adding up CapitalAdv, SecurityDeposits,
                /// LoanAdvRelatedParties and OthLoanAdv is left to whoever fills the object.
                /// </summary>
                public long TotLTLoanAdv { get; set; }
                /// <summary>
                /// When LTLoanAdvDtls is null, its key is left out of the JSON entirely rather than
                /// written as null. When it is absent from input, it stays null, so readers must
                /// null-check it before touching BusOrProf.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTLoanAdvDtlsJSon LTLoanAdvDtls { get; set; }

            }

            /// <summary>
            /// LTLoanAdvDtlsJSon has the same shape as STLoanAdvDtlsJSon further down, but the two
            /// are separate types and are not interchangeable.
            /// </summary>
            public class LTLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }

            /// <summary>
            /// OthNonCurrAssetsJSon mixes one optional sub-object with three amounts that are
            /// always written.
            /// </summary>
            public class OthNonCurrAssetsJSon
            {
                /// <summary>
                /// A null LTTradeReceivables drops the whole receivables breakdown from the output,
                /// while Others, Total and NonCurrAssetUs2_22 still appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LTTradeReceivablesJSon LTTradeReceivables { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
                public long NonCurrAssetUs2_22 { get; set; }
            }

            /// <summary>
            /// LTTradeReceivablesJSon carries its own TotOthNonCurrAssets, separate from Total on
            /// the parent object. Neither total is computed, and the two can hold different values.
            /// </summary>
            public class LTTradeReceivablesJSon
            {
                public long Secured { get; set; }
                public long Unsecured { get; set; }
                public long Doubtful { get; set; }
                public long TotOthNonCurrAssets { get; set; }
            }


            /// <summary>
            /// CurrentAssetsJSon has five optional sections and two plain amounts. With all five
            /// sections null, the serialized object holds only OtherCurrAssets and TotCurrAssets.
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
                /// <summary>
                /// TotCurrAssets is not derived from the section totals nested above. It keeps
                /// whatever value was set or read, with 0 as the default.
                /// </summary>
                public long TotCurrAssets { get; set; }

            }

            /// <summary>
            /// CurrInvstmntsJSon nests an optional equity block ahead of seven amounts that are
            /// always written.
            /// </summary>
            public class CurrInvstmntsJSon
            {
                /// <summary>
                /// This property is typed Equityinstruments1JSon, not EquityInstrumentsJSon, so
                /// assigning an EquityInstrumentsJSon instance here does not compile.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Equityinstruments1JSon EquityInstruments { get; set; }
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
                public long MutualFunds { get; set; }
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                /// <summary>
                /// TotCurrInvstmnts is stored like every other total here; nothing adds up the
                /// fields above it.
                /// </summary>
                public long TotCurrInvstmnts { get; set; }
            }
            public class Equityinstruments1JSon
            {
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// InventoriesJSon emits eight keys, spelled exactly as the properties, including
            /// TotInventries.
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
                /// TotInventries stays 0 unless set. For example, RawMatl 200 and WorkInProgress 50
                /// do not make it 250 on their own.
                /// </summary>
                public long TotInventries { get; set; }
            }

            /// <summary>
            /// TradeReceivablesJSon holds two parts and a stored total. TotalTradeReceivables is
            /// not recomputed when OSMoreThanSixMonths or Others change.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }
                public long Others { get; set; }
                public long TotalTradeReceivables { get; set; }
            }

            /// <summary>
            /// All five cash fields are always serialized, and a missing key in input leaves the
            /// field at 0 rather than failing.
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
            /// TotShortTermLoanAdvJSon pairs two amounts and a stored total with an optional
            /// STLoanAdvDtls breakdown, which is omitted when null.
            /// </summary>
            public class TotShortTermLoanAdvJSon
            {
                public long LoanAdv { get; set; }
                public long Others { get; set; }
                public long TotShrtTermLoans { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }

            }

            public class STLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }

            public partial class PARTA_BSIndASJSon
            {
                /// <summary>
                /// EquityAndLiablities and Assets carry no Ignore attribute. When they are null,
                /// they are written as JSON null under the serializer's default null handling,
                /// unlike the optional sections elsewhere that are dropped.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// TotalAssets sits on the top-level object, outside the Assets tree, and is not
                /// computed from any asset field.
                /// </summary>
                public long TotalAssets { get; set; }

                /// <summary>
                /// EquityAndLiablitiesIAS splits into an Equity branch and a Liabilities branch,
                /// each reached through its own nested type.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }
                    /// <summary>
                    /// EquityIAS holds two sub-objects without Ignore attributes, so a null one is
                    /// written as null rather than omitted.
                    /// </summary>
                    public class EquityIAS
                    {
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }
                        public class EquityShareCapitalIAS
                        {
                            public long Authorised { get; set; }
                            public long IssuedSubsPaidUp { get; set; }
                            public long SubscribedNotFullyPaid { get; set; }
                            public long TotShareCapital { get; set; }
                        }

                        /// <summary>
                        /// OtherEquityReservIAS keeps several running totals as separate fields:
                        /// OthersTotal, TotalOtherResrv, TotResrNRetEar and TotalEquity. None of
                        /// them is derived here.
                        /// </summary>
                        public class OtherEquityReservIAS
                        {
                            public long CapRedempResr { get; set; }
                            public long DebunRedResr { get; set; }
                            public long ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// A null OtherResrvDtls list is omitted, but an empty list is still
                            /// written as []. OthersTotal is not summed from the entries: for
                            /// entries of 100 and 250 it stays 0 unless set to 350.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                            public long OthersTotal { get; set; }
                            public long TotalOtherResrv { get; set; }
                            public long RetainedEarngs { get; set; }
                            public long TotResrNRetEar { get; set; }
                            public long TotalEquity { get; set; }
                            /// <summary>
                            /// OtherResrvDtlsJson is a description and amount pair. The same pair
                            /// shape recurs in several nested classes below, each declared as its
                            /// own type.
                            /// </summary>
                            public class OtherResrvDtlsJson
                            {
                                public string OthersDesc { get; set; }
                                public long OthersAmount { get; set; }
                            }
                        }

                    }
                    /// <summary>
                    /// Both liability branches are optional, so a LiabilitiesIAS with neither set
                    /// serializes as an empty JSON object.
                    /// </summary>
                    public class LiabilitiesIAS
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }

                        /// <summary>
                        /// NonCurrLiabilitiesIAS's three object properties have no Ignore
                        /// attribute. Unlike the optional sections, a null one among them is
                        /// written out as null.
                        /// </summary>
                        public class NonCurrLiabilitiesIAS
                        {
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public ProvisionsIAS Provisions { get; set; }
                            public long DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public long TotalNonCurrLiab { get; set; }
                            public class ProvisionsIAS
                            {
                                public long ProvEmpBenefits { get; set; }
                                /// <summary>
                                /// OthersProvisions follows the list rule used throughout: null
                                /// drops the key, empty writes [], and OthersTotal must be set
                                /// separately.
                                /// </summary>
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
                            /// FinancialLiabilitiesIAS holds two nested breakdowns and nine
                            /// amounts. TotalLTBorrowings sits between the borrowing fields and the
                            /// TradePayables and OtherFinancialLiab fields, and is stored, not
                            /// computed.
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
                                /// BondsDebenturesIAS.Total is independent of ForeignCurrency and
                                /// Rupee; setting those two does not update it.
                                /// </summary>
                                public class BondsDebenturesIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public long Rupee { get; set; }
                                    public long Total { get; set; }
                                }
                                /// <summary>
                                /// TermLoansIAS nests RupeeLoansIAS. Both RupeeLoans.Total and
                                /// TotalTermLoans are stored values, so with ForeignCurrency 200,
                                /// FromBanks 300 and FromOthers 100, both still read 0 until
                                /// assigned.
                                /// </summary>
                                public class TermLoansIAS
                                {
                                    public long ForeignCurrency { get; set; }
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; }
                                        public long FromOthers { get; set; }
                                        public long Total { get; set; }
                                    }
                                    /// <summary>
                                    /// TotalTermLoans is declared after the nested class but is
                                    /// still a property of TermLoansIAS and appears inside the
                                    /// TermLoans JSON object.
                                    /// </summary>
                                    public long TotalTermLoans { get; set; }
                                }
                            }
                            /// <summary>
                            /// OtherNonCurLiabilitesIAS keeps Advances and the optional
                            /// OthersNonCurrLiab list apart, with OthersTotal and
                            /// TotalOthNonCurrLiab as two separate stored totals.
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
                        /// CurrentLiabilitiesIAS has four optional sections plus four amounts that
                        /// are always written, among them TotalEquityLiab.
                        /// </summary>
                        public class CurrentLiabilitiesIAS
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
                            /// <summary>
                            /// The JSON key here is TottalFinancialLiab exactly as written;
                            /// renaming the property changes what is emitted and what input is
                            /// matched.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public long CurrTaxLiabilities { get; set; }
                            public long TotalCurrentLiab { get; set; }
                            /// <summary>
                            /// TotalEquityLiab lives inside the current-liabilities object, not at
                            /// the equity-and-liabilities level, so code reading it must go through
                            /// CurrentLiabilities, which may be null.
                            /// </summary>
                            public long TotalEquityLiab { get; set; }

                            /// <summary>
                            /// FinancialLiabBorrowingsIAS combines an optional on-demand loan
                            /// block, an optional list of other loans and four stored amounts,
                            /// including TotalBorrowings and TradePayables.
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

                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                /// <summary>
                                /// TotLoansRepaybleOnDemand is stored. For FromBanks 300 and
                                /// FrmOtherParties 200, it stays 0 until set to 500.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }
                                    public long FrmOtherParties { get; set; }
                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                            }
                            /// <summary>
                            /// OthFinancialLiabilitiesIAS lists seven fixed amounts before the
                            /// optional OthPayables list. OthersTotal and TotOthFinancialLiab are
                            /// both independent stored totals.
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
                            /// OtherCuurLiabilitiesIAS carries two separate description and amount
                            /// lists, OtherAdvance and Others, each with its own total. Their
                            /// element types are distinct even though they have identical fields.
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
                            /// ProvosionsIAS differs from ProvisionsIAS above in both type and
                            /// field names, ProvosionEmpBenft and TotalProvosions versus
                            /// ProvEmpBenefits and TotalProvisions. Current and non-current
                            /// provisions therefore produce different JSON keys.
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
                    /// AssetsIAS is partial, and both its sections are optional, so an AssetsIAS
                    /// with neither set is written as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }

                    public partial class NonCurrAssetsIAS
                    {
                        /// <summary>
                        /// PropertyPlantEquip is omitted when null. Because FinancialAssets is
                        /// nested inside it, dropping it also drops every financial asset figure.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }

                        public partial class PropertyPlantEquipIAS
                        {
                            /// <summary>
                            /// Each Gross, Depreciation or Amortisation, ImpairmentLosses and
                            /// NetBlock group below is stored field by field. NetBlock and the
                            /// other net-block values are never derived from their gross and
                            /// deduction fields here.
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
                            /// FinancialAssets is declared inside PropertyPlantEquipIAS, so in the
                            /// JSON it appears within the PropertyPlantEquip object. It is written
                            /// only when both that object and FinancialAssets are non-null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }
                            public partial class FinancialAssetsIAS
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
                                /// TotalNonCurrntAsst sits inside FinancialAssetsIAS and is not
                                /// computed from the five optional sections above it.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }

                                public partial class InvestmentsIAS
                                {
                                    /// <summary>
                                    /// InvestmentsIAS.Total follows ListedEquities and
                                    /// UnListedEquities and is stored. The five Invst fields after
                                    /// it are separate amounts that are always serialized.
                                    /// </summary>
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                    public long InvstPrfShares { get; set; }
                                    public long InvstGovtTrust { get; set; }
                                    public long InvstInDebenture { get; set; }
                                    public long InvstInMutualFunds { get; set; }
                                    public long InvstInPartnershpFirm { get; set; }
                                }
                            }
                        }
                    }
                }
            }
        }
    }
}
