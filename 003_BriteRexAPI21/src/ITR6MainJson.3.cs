/*
 * Holds a balance sheet as nested data classes that Newtonsoft.Json reads from and writes to JSON:
 * equity, liabilities and assets, plus several stand-alone current-asset breakdowns. These
 * declarations contain no methods. Each class is a set of auto-properties: amounts are long, and
 * grouped sections are nested class instances or lists of description/amount pairs. A parent
 * object does not create its children, so every nested section starts null and must be assigned
 * before its fields are set. Reference members marked NullValueHandling.Ignore are left out of the
 * output when null; the others follow the serializer's own null setting.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Net.Http;
namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            public partial class CurrInvstmntsJSon
            {
                /// <summary>
                /// CurrInvstmntsJSon is partial, so other declarations can add members beside these
                /// three. Nothing ties TotCurrInvstmnts to the two amounts above it. If
                /// InvstmntInPrtnrShipFirm is 150 and OtherInvstmnts is 250, TotCurrInvstmnts stays
                /// 0 until it is set explicitly.
                /// </summary>
                public long InvstmntInPrtnrShipFirm { get; set; }
                public long OtherInvstmnts { get; set; }
                public long TotCurrInvstmnts { get; set; }
            }
            /// <summary>
            /// Has the same three property names as the listed, unlisted and total members of
            /// InvestmentsIAS further down, so JSON shaped for one binds to the other. The class
            /// name never appears in the JSON; only property names do.
            /// </summary>
            public class Equityinstruments1JSon
            {
                /// <summary>
                /// Every amount in these classes is a long. A property absent from incoming JSON
                /// keeps its default of 0, and a zero is still written on output, because
                /// NullValueHandling only affects null values and never value types.
                /// </summary>
                public long ListedEquities { get; set; }
                public long UnListedEquities { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Eight whole-number buckets plus TotInventries as a separately stored figure. With
            /// the default contract resolver the JSON keys match these property names exactly, so
            /// spellings such as TotInventries are part of the data format, and renaming one stops
            /// existing documents from binding to it.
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
            /// Its property set differs from TradeReceivablesIAS below: TotalTradeReceivables
            /// versus TotalTradeReceivbls, and there is no secured or doubtful split. JSON written
            /// from one type therefore loses fields when read into the other.
            /// </summary>
            public class TradeReceivablesJSon
            {
                public long OSMoreThanSixMonths { get; set; }
                public long Others { get; set; }
                public long TotalTradeReceivables { get; set; }
            }
            /// <summary>
            /// No field is validated against another. Because long is signed and nothing checks
            /// ranges, negative amounts are accepted as readily as positive ones.
            /// </summary>
            public class CashNCashEquivalentsJSon
            {
                public long BalWithBanks { get; set; }
                public long ChequesDrafts { get; set; }
                public long CashInHand { get; set; }
                public long Others { get; set; }
                public long TotCashNCashEquivalents { get; set; }
            }
            public class TotShortTermLoanAdvJSon
            {
                public long LoanAdv { get; set; }
                public long Others { get; set; }
                public long TotShrtTermLoans { get; set; }
                /// <summary>
                /// When STLoanAdvDtls is null its key is omitted entirely on serialization rather
                /// than written as null. On deserialization a missing key leaves it null, so
                /// readers must null-check it before touching BusOrProf and its siblings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public STLoanAdvDtlsJSon STLoanAdvDtls { get; set; }

            }
            /// <summary>
            /// Declared beside TotShortTermLoanAdvJSon rather than nested in it, so C# refers to it
            /// as ITRJSon.STLoanAdvDtlsJSon. Nesting depth changes only C# type names, never JSON
            /// keys.
            /// </summary>
            public class STLoanAdvDtlsJSon
            {
                public long BusOrProf { get; set; }
                public long NotForBusOrProf { get; set; }
                public long ShareHolderUs2_22 { get; set; }
            }


            public partial class PARTA_BSIndASJSon
            {
                #region EquityAndLiablitiesIAS

                /// <summary>
                /// The nested IAS types only scope the C# names. A JSON document reaches share
                /// capital through the property path EquityAndLiablities.Equity.EquityShareCapital,
                /// built from property names, not from these type names.
                /// </summary>
                public class EquityAndLiablitiesIAS
                {
                    #region EquityIAS
                    public class EquityIAS
                    {
                        /// <summary>
                        /// Four stored amounts. TotShareCapital is not recomputed from the other
                        /// three, so it reads 0 until assigned.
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

                            /// <summary>
                            /// One free-text line of other reserves. OthersDesc may be null or
                            /// empty because nothing here requires a value, and OthersAmount
                            /// defaults to 0.
                            /// </summary>
                            public class OtherResrvDtlsJson /* Other Reservess Details */
                            {
                                public string OthersDesc { get; set; }
                                public long OthersAmount { get; set; }
                            }
                            public long CapRedempResr { get; set; }
                            public long DebunRedResr { get; set; }
                            public long ShareOptOSAmount { get; set; }
                            /// <summary>
                            /// The list is null until assigned and is omitted from the output while
                            /// null; an empty list is still written as []. OthersTotal is stored
                            /// separately: with two entries of 100 and 50 it still reads 0 unless
                            /// set to 150.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }/* Other Reservess Details */
                            public long OthersTotal { get; set; }
                            public long TotalOtherResrv { get; set; }
                            public long RetainedEarngs { get; set; }
                            public long TotResrNRetEar { get; set; }
                            /// <summary>
                            /// TotalEquity is a member of the reserves object, so in JSON it
                            /// appears under OtherEquityReserv rather than directly under Equity.
                            /// </summary>
                            public long TotalEquity { get; set; }
                        }

                        /// <summary>
                        /// Neither child carries NullValueHandling.Ignore. An Equity whose
                        /// EquityShareCapital is unset therefore writes that key using the
                        /// serializer's null setting, which by default is an explicit null.
                        /// </summary>
                        public EquityShareCapitalIAS EquityShareCapital { get; set; }
                        public OtherEquityReservIAS OtherEquityReserv { get; set; }
                    }
                    #endregion

                    #region LiabilitiesIAS
                    public class LiabilitiesIAS
                    {
                        #region NonCurrLiabilitiesIAS
                        public class NonCurrLiabilitiesIAS
                        {
                            #region ProvisionsIAS

                            /// <summary>
                            /// The non-current provisions. The item type OthersProvisionsJson has
                            /// the same two members as OthersProvisionsIAS under current
                            /// liabilities, but they are distinct types, so a list of one cannot be
                            /// assigned to the other.
                            /// </summary>
                            public class ProvisionsIAS
                            {
                                public class OthersProvisionsJson
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                public long ProvEmpBenefits { get; set; }
                                /// <summary>
                                /// Omitted from output when null. OthersTotal and TotalProvisions
                                /// below are plain stored values and do not follow the list's
                                /// contents.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsJson> OthersProvisions { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalProvisions { get; set; }
                            }


                            #endregion

                            #region FinancialLiabilitiesIAS
                            public class FinancialLiabilitiesIAS
                            {
                                #region BondsDebenturesIAS
                                public class BondsDebenturesIAS
                                {
                                    /// <summary>
                                    /// ForeignCurrency and Rupee are kept apart from Total, and
                                    /// nothing here adds them up.
                                    /// </summary>
                                    public long ForeignCurrency { get; set; }
                                    public long Rupee { get; set; }
                                    public long Total { get; set; }
                                }
                                #endregion

                                #region TermLoansIAS
                                public class TermLoansIAS
                                {

                                    #region RupeeLoansIAS
                                    /// <summary>
                                    /// Rupee term loans split by lender, with a separately stored
                                    /// Total.
                                    /// </summary>
                                    public class RupeeLoansIAS
                                    {
                                        public long FromBanks { get; set; }
                                        public long FromOthers { get; set; }
                                        public long Total { get; set; }
                                    }
                                    #endregion

                                    /// <summary>
                                    /// ForeignCurrency is a flat amount while RupeeLoans is a
                                    /// nested object, so term loans serialise as a number, an
                                    /// object and a number. RupeeLoans has no Ignore attribute and
                                    /// starts null.
                                    /// </summary>
                                    public long ForeignCurrency { get; set; }
                                    public RupeeLoansIAS RupeeLoans { get; set; }
                                    public long TotalTermLoans { get; set; }
                                }
                                #endregion


                                /// <summary>
                                /// Unlike most reference members in this tree, these two nested
                                /// objects carry no null-handling attribute, so they are written
                                /// even when unset under default settings.
                                /// </summary>
                                public BondsDebenturesIAS BondsDebentures { get; set; }
                                public TermLoansIAS TermLoans { get; set; }

                                /// <summary>
                                /// No JsonProperty Order is given, so Newtonsoft normally writes
                                /// these flat amounts after the nested objects, following
                                /// declaration order.
                                /// </summary>
                                public long DeferredPymtLiabilities { get; set; }
                                public long Deposits { get; set; }
                                public long LoansReltdParties { get; set; }
                                public long LongTermMaturities { get; set; }
                                public long LiabilityComp { get; set; }
                                public long OtherLoans { get; set; }
                                public long TotalLTBorrowings { get; set; }
                                public long TradePayables { get; set; }
                                public long OtherFinancialLiab { get; set; }
                            }
                            #endregion

                            #region OtherNonCurLiabilitesIAS
                            /// <summary>
                            /// Advances plus a free-form list of description/amount pairs, each
                            /// with its own stored total.
                            /// </summary>
                            public class OtherNonCurLiabilitesIAS
                            {
                                #region OthersNonCurrLiabIAS
                                public class OthersNonCurrLiabIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                #endregion

                                public long Advances { get; set; }
                                /// <summary>
                                /// A null list is dropped from the output, and an absent key on
                                /// input leaves the list null rather than empty.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersNonCurrLiabIAS> OthersNonCurrLiab { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthNonCurrLiab { get; set; }
                            }
                            #endregion

                            /// <summary>
                            /// FinancialLiabilities, Provisions and OtherNonCurLiabilites carry no
                            /// Ignore attribute, so with default settings they are written even
                            /// when null. DefrdTaxCurrLiabilites sits between them as a plain
                            /// amount.
                            /// </summary>
                            public FinancialLiabilitiesIAS FinancialLiabilities { get; set; }
                            public ProvisionsIAS Provisions { get; set; }
                            public long DefrdTaxCurrLiabilites { get; set; }
                            public OtherNonCurLiabilitesIAS OtherNonCurLiabilites { get; set; }
                            public long TotalNonCurrLiab { get; set; }
                        }
                        #endregion

                        #region CurrentLiabilitiesIAS
                        public class CurrentLiabilitiesIAS
                        {
                            #region FinancialLiabBorrowingsIAS
                            public class FinancialLiabBorrowingsIAS
                            {
                                #region LoansRepaybleOnDemandIAS
                                /// <summary>
                                /// Loans repayable on demand, split by lender, with a stored total.
                                /// </summary>
                                public class LoansRepaybleOnDemandIAS
                                {
                                    public long FromBanks { get; set; }
                                    public long FrmOtherParties { get; set; }
                                    public long TotLoansRepaybleOnDemand { get; set; }
                                }
                                #endregion

                                /// <summary>
                                /// Omitted from output when unset. A reader must handle a
                                /// FinancialLiabBorrowings whose LoansRepaybleOnDemand is null even
                                /// when the parent object exists.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansRepaybleOnDemandIAS LoansRepaybleOnDemand { get; set; }
                                public long LoansFrmRelatedParties { get; set; }
                                public long Deposits { get; set; }
                                /// <summary>
                                /// This nested type is declared among the properties, but that
                                /// position has no effect on JSON order, which follows property
                                /// declarations only.
                                /// </summary>
                                public class BrwngOtherLoansIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BrwngOtherLoansIAS> BrwngOtherLoans { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalBorrowings { get; set; }
                                /// <summary>
                                /// TradePayables also appears in the non-current
                                /// FinancialLiabilitiesIAS. The two are separate fields at
                                /// different JSON paths and are not linked.
                                /// </summary>
                                public long TradePayables { get; set; }
                            }
                            #endregion


                            #region OthFinancialLiabilitiesIAS
                            /// <summary>
                            /// Current maturities, accrued and unpaid items, and a free-form
                            /// payables list, each kept as an independent stored amount.
                            /// </summary>
                            public class OthFinancialLiabilitiesIAS
                            {
                                #region OthPayablesIAS
                                public class OthPayablesIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                #endregion


                                public long CurrMatOnLTDebt { get; set; }
                                public long CurrMatFinanceOblg { get; set; }
                                public long AccrInterest { get; set; }
                                public long UnpaidDividend { get; set; }
                                public long AppMonyRecvdAllotSecurities { get; set; }
                                public long UnpaidMatDeposits { get; set; }
                                public long UnpaidMatureDebenture { get; set; }
                                /// <summary>
                                /// Dropped from output when null. OthersTotal is a separate stored
                                /// value, not derived from the list.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthPayablesIAS> OthPayables { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotOthFinancialLiab { get; set; }
                            }
                            #endregion

                            #region OtherCuurLiabilitiesIAS
                            /// <summary>
                            /// Holds two independent free-form lists, each followed by its own
                            /// stored subtotal. OtherAdvanceIAS and OthersIAS have identical
                            /// members but are separate types.
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {
                                #region OtherAdvanceIAS
                                public class OtherAdvanceIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                #endregion


                                #region OthersIAS
                                public class OthersIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                #endregion


                                public long RevenueRecvdAdvance { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }
                                public long OthersAdvTotal { get; set; }
                                /// <summary>
                                /// Both lists are omitted when null, so a document may contain
                                /// either list, both or neither.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrLiab { get; set; }
                            }
                            #endregion

                            #region ProvosionsIAS
                            /// <summary>
                            /// Current provisions. The key spelling Provosions comes from these
                            /// property names and must stay as written to match existing JSON.
                            /// </summary>
                            public class ProvosionsIAS
                            {
                                #region OthersProvisionsIAS
                                public class OthersProvisionsIAS
                                {
                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }
                                #endregion


                                /// <summary>
                                /// ProvosionEmpBenft is a plain amount written even when 0. The
                                /// list after it is omitted when null.
                                /// </summary>
                                public long ProvosionEmpBenft { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsIAS> OthersProvisions { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalProvosions { get; set; }
                            }
                            #endregion


                            /// <summary>
                            /// All four grouped members of current liabilities are omitted when
                            /// null, so a sparse current-liabilities object can serialise with only
                            /// its plain amounts.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialLiabBorrowingsIAS FinancialLiabBorrowings { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OthFinancialLiabilitiesIAS OthFinancialLiabilities { get; set; }
                            /// <summary>
                            /// The JSON key is TottalFinancialLiab exactly as spelled. Correcting
                            /// the spelling would change the wire format.
                            /// </summary>
                            public long TottalFinancialLiab { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCuurLiabilitiesIAS OtherCuurLiabilities { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ProvosionsIAS Provosions { get; set; }
                            public long CurrTaxLiabilities { get; set; }
                            public long TotalCurrentLiab { get; set; }
                            /// <summary>
                            /// This total is a member of the current-liabilities object, so its
                            /// JSON path is
                            /// EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab.
                            /// It is unavailable whenever CurrentLiabilities is null and omitted.
                            /// </summary>
                            public long TotalEquityLiab { get; set; }
                        }
                        #endregion



                        /// <summary>
                        /// Both liability groups are dropped from output when null, so a
                        /// LiabilitiesIAS with neither assigned serialises as {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NonCurrLiabilitiesIAS NonCurrLiabilities { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CurrentLiabilitiesIAS CurrentLiabilities { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Creating EquityAndLiablitiesIAS leaves Equity and Liabilities null. They
                    /// must be assigned before, for example, Equity.EquityShareCapital.Authorised
                    /// can be set, or a NullReferenceException follows.
                    /// </summary>
                    public EquityIAS Equity { get; set; }
                    public LiabilitiesIAS Liabilities { get; set; }
                }
                #endregion


                public partial class AssetsIAS
                {
                    #region NonCurrAssetsIAS
                    public class NonCurrAssetsIAS
                    {

                        #region PropertyPlantEquipIAS
                        /// <summary>
                        /// Each asset class has gross, reduction and net figures, such as
                        /// GrossBlock, Depreciation, ImpairmentLosses and NetBlock. The net figure
                        /// is stored, not worked out: GrossBlock 1000 with Depreciation 300 leaves
                        /// NetBlock at 0 until it is set.
                        /// </summary>
                        public class PropertyPlantEquipIAS
                        {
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


                            #region FinancialAssetsIAS
                            /// <summary>
                            /// FinancialAssetsIAS is nested in PropertyPlantEquipIAS and reached
                            /// through its FinancialAssets property. In JSON the financial assets
                            /// therefore sit at
                            /// Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets and
                            /// disappear whenever PropertyPlantEquip is null.
                            /// </summary>
                            public class FinancialAssetsIAS
                            {
                                #region InvestmentsIAS
                                public class InvestmentsIAS
                                {
                                    public class OtherInvestmentIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    /// <summary>
                                    /// The first three members repeat Equityinstruments1JSon's
                                    /// property names inline instead of using that type.
                                    /// </summary>
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                    public long InvstPrfShares { get; set; }
                                    public long InvstGovtTrust { get; set; }
                                    public long InvstInDebenture { get; set; }
                                    public long InvstInMutualFunds { get; set; }
                                    public long InvstInPartnershpFirm { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrentInvst { get; set; }
                                }
                                #endregion

                                #region TradeReceivablesIAS
                                /// <summary>
                                /// Its members differ from TradeReceivablesJSon, and
                                /// TotalTradeReceivbls is stored rather than summed from the three
                                /// amounts.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {
                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    public long TotalTradeReceivbls { get; set; }
                                }
                                #endregion

                                #region LoansIAS
                                public class LoansIAS
                                {

                                    #region OtherLoansIAS
                                    public class OtherLoansIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    #endregion

                                    /// <summary>
                                    /// LoansBPPurpose, LoansNotBPPurpose and LoansToShrHolders are
                                    /// declared after TotalLoans and are independent of it here.
                                    /// </summary>
                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalLoans { get; set; }
                                    public long LoansBPPurpose { get; set; }
                                    public long LoansNotBPPurpose { get; set; }
                                    public long LoansToShrHolders { get; set; }

                                }
                                #endregion

                                #region OtherFinacialAssetsIAS
                                /// <summary>
                                /// DefrdTaxAsst is declared inside this type, so its JSON path runs
                                /// through OtherFinacialAssets and is absent whenever that object
                                /// is null.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {
                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }
                                }
                                #endregion

                                #region OtherNonCurrentAssetsIAS
                                public class OtherNonCurrentAssetsIAS
                                {
                                    #region OtherNonCurrAsstIAS
                                    public class OtherNonCurrAsstIAS
                                    {
                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }
                                    #endregion


                                    /// <summary>
                                    /// NonCurrAsstDueShrHldr follows TotalNonCurrAsst and is a
                                    /// separate stored amount, not part of any sum these classes
                                    /// compute.
                                    /// </summary>
                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrAsst { get; set; }
                                    public long NonCurrAsstDueShrHldr { get; set; }
                                }
                                #endregion


                                /// <summary>
                                /// Every sub-section of financial assets is omitted when null.
                                /// TotalNonCurrntAsst is a plain long and is always written.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }
                                /// <summary>
                                /// The blank line does not detach this attribute; it still applies
                                /// to OtherFinacialAssets.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }
                                public long TotalNonCurrntAsst { get; set; }
                            }
                            #endregion

                            /// <summary>
                            /// The single grouped member of PropertyPlantEquipIAS, omitted when
                            /// null. The twenty-odd amounts above it are always written.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }
                        }
                        #endregion


                        /// <summary>
                        /// Omitted when null, which also removes every financial asset nested
                        /// beneath it from the output.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }
                    }
                    #endregion

                    #region CurrentAssetsIAS
                    public partial class CurrentAssetsIAS
                    {



                        /// <summary>
                        /// CurrentAssetsIAS is partial and declares only Inventories here.
                        /// Inventories is omitted from output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }
                    }
                    #endregion

                    /// <summary>
                    /// Both asset groups are omitted when null, so an AssetsIAS with neither
                    /// assigned contributes no keys of its own from these two members.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }
                }

                /// <summary>
                /// Unlike the members of Assets, EquityAndLiablities and Assets carry no Ignore
                /// attribute. With default settings, a PARTA_BSIndASJSon with neither assigned
                /// writes both as null.
                /// </summary>
                public EquityAndLiablitiesIAS EquityAndLiablities { get; set; }
                public AssetsIAS Assets { get; set; }
                /// <summary>
                /// TotalAssets is a sibling of Assets rather than a member of it, so its JSON key
                /// sits at this level. It is stored independently of every figure under Assets.
                /// </summary>
                public long TotalAssets { get; set; }
            }

        }
    }
}
