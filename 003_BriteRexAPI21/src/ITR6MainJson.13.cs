/*
 * Holds plain data classes, nested under ITR6MainJson.ITRJSon, that Json.NET writes to or reads
 * from the JSON of the return's schedules: pass-through capital gains and other-source income, and
 * Schedules MAT, MATC, BBS, TPSA, FSI, TR and FA. The classes have no logic beyond
 * auto-properties. An outer object reaches the leaf classes through properties typed as these
 * classes or as lists of them, and each C# property name becomes the JSON key. Whether a key is
 * written is decided per member: NullValueHandling.Ignore drops a null object or list, and
 * ShouldSerialize methods, which Json.NET matches by name, drop empty strings or a zero refund.
 * Members with neither rule follow whatever settings the serializer is given.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Xml.Serialization;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            //Capital gain for pti
            public class CapitalGainsPTIJSon
            {
                /// <summary>
                /// Each of the six properties has its own type, even though all six types carry the
                /// same four long keys. A ShortTermCGJSOn cannot be assigned to STCG_Sec111A, so
                /// code that fills this object must create the matching type for each slot. None of
                /// these properties has an ignore attribute, so a null head is written according to
                /// the serializer settings.
                /// </summary>
                public ShortTermCGJSOn ShortTermCG { get; set; }
                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }
                public STCG_OthersJSon STCG_Others { get; set; }
                public LongTermCGJSon LongTermCG { get; set; }
                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }
                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }
            /// <summary>
            /// The amounts are longs, so they hold whole numbers only and are 0 until set. A
            /// fractional figure has to be rounded by the caller before it is assigned.
            /// </summary>
            public class ShortTermCGJSOn
            {
                /// <summary>
                /// The four amounts are independent. Nothing here derives NetIncomeLoss, so with
                /// AmountOfInc 1000 and CurrYrLossShareByInvstFund 200, NetIncomeLoss stays at
                /// whatever the caller set, which is 0 by default.
                /// </summary>
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Same four keys as ShortTermCGJSOn, but a distinct type, so a change to this class
            /// affects only the STCG_Sec111A head.
            /// </summary>
            public class STCG_Sec111AJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class STCG_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Same four keys again. The long-term classes mirror the short-term ones member for
            /// member.
            /// </summary>
            public class LongTermCGJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_Sec112AJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_OthersJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// The other-source income classes carry three keys and lack
            /// CurrYrLossShareByInvstFund, so code copying values from a capital gain head must
            /// leave that field out.
            /// </summary>
            public class IncOthSrcJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_DividendJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// The JSON keys come from the property names TotalSec23FBB and Sec23FBB, not from the
            /// type names Totalsec23fbb and Sec23fbb. Renaming a type leaves the output unchanged,
            /// while renaming a property changes the key.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }

            /// <summary>
            /// Nothing here makes this total equal the Sec23FBB figures; both objects are filled
            /// independently by the caller.
            /// </summary>
            public class Totalsec23fbb
            {
                public long AmountOfInc { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }

            }
            public class Sec23fbb
            {
                public long AmountOfInc { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }

            }
            /// <summary>
            /// The four flags are kept as strings and are written exactly as set, with no check of
            /// allowed values. They have no ShouldSerialize method or ignore attribute, so a null
            /// flag follows the serializer settings.
            /// </summary>
            public class ScheduleMATJSon
            {
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                /// <summary>
                /// Additions, Deducts and AdditionsProfUs115JB have no ignore attribute. Only
                /// DeductionsProfUs115JB is dropped when null, so leaving both profit-adjustment
                /// objects null omits one key but not the other.
                /// </summary>
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                /// <summary>
                /// BookProfUs115JB, DeemedTotalIncUs115JB and TaxPayableUs115JB are stored values.
                /// They are not computed from ProfAfterTaxPLAcnt, Additions and Deducts here, so
                /// the caller must keep them consistent.
                /// </summary>
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                /// <summary>
                /// A null value writes no DeductionsProfUs115JB key. When reading, a JSON null is
                /// skipped, so the property keeps its current value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                public long DeemedTotalIncUs115JB { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }

            /// <summary>
            /// TotAdditions is a plain field. No sum of the thirteen other entries is computed, so
            /// setting ITPaidInclDefTax to 100 and Others to 50 still leaves TotAdditions at 0
            /// until the caller sets it to 150.
            /// </summary>
            public class AdditionsJSon
            {
                public long ITPaidInclDefTax { get; set; }
                public long ResvrNo33AC { get; set; }

                public long ProvUncertainLiab { get; set; }

                public long ProvLossOfSubsComp { get; set; }

                public long DividendPaidOrProposed { get; set; }

                public long ExpendExempIncUs10s { get; set; }

                public long ExpAopBoi { get; set; }

                public long ExpClauseFb { get; set; }

                public long NotLossClauseFc { get; set; }

                public long NotLossUs115bbf { get; set; }

                public long DepreciatAttribToRevalAsset { get; set; }

                public long GainClauseK { get; set; }

                public long Others { get; set; }

                public long TotAdditions { get; set; }
            }
            /// <summary>
            /// TotDeducts, like TotAdditions, is never derived from the eleven entries above it.
            /// The caller sets the total.
            /// </summary>
            public class DeductsJSOn
            {
                public long AmtWithdrawFromResvrIfCredPL { get; set; }

                public long IncExempIncUs10s { get; set; }

                public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }

                public long ShareIncAopBoi { get; set; }

                public long IncClauseiid { get; set; }

                public long NotGainClauseiie { get; set; }

                public long LossTrnsClauseiif { get; set; }

                public long LossTrnsClauseiig { get; set; }

                public long UnAbsorbedDepreciat { get; set; }

                public long ProSickIndustryOrExcedAccumLos { get; set; }

                public long Others { get; set; }

                public long TotDeducts { get; set; }

            }

            /// <summary>
            /// The five longs are independent; TotalAdditions is not the sum of the other four
            /// unless the caller makes it so.
            /// </summary>
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                public long OneFifthTransitionAmt { get; set; }

                public long OthersInclResidualAdjust { get; set; }

                public long TotalAdditions { get; set; }

            }

            /// <summary>
            /// Carries the same five keys as AdditionsProfUs115JBJSon, including one named
            /// TotalAdditions. Both objects therefore produce identical key sets, and code reading
            /// the deduction total must use TotalAdditions.
            /// </summary>
            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                public long OneFifthTransitionAmt { get; set; }

                public long OthersInclResidualAdjust { get; set; }

                public long TotalAdditions { get; set; }

            }
            /// <summary>
            /// Holds the current-year MAT credit figures plus a list of per-year rows in
            /// UtilMATCredAvl.
            /// </summary>
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// A null list writes no key, while an empty list is written as an empty JSON
                /// array. Leaving it null and assigning an empty list therefore give different
                /// output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr { get; set; }
                /// <summary>
                /// Json.NET calls this by name before writing CurAssYr, and it returns false for
                /// null or "", which omits the key. A whitespace string such as " " is not empty
                /// and is written. If CurAssYr is renamed, this method must be renamed too;
                /// otherwise it no longer applies and an empty value is written again.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(CurAssYr)) return false;
                    else
                        return true;
                }
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                /// <summary>
                /// The Tot fields are not summed from the UtilMATCredAvl rows. Two rows with
                /// MATCredGross 300 and 200 leave TotMatCredGross at 0 unless the caller sets it to
                /// 500.
                /// </summary>
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }
            /// <summary>
            /// Each row is tagged by AssYr, held as a string. Nothing here orders the rows or
            /// rejects a repeated AssYr, so rows are written in the order the caller added them.
            /// </summary>
            public class UtilMATCredAvlJSon
            {
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }
            }
            public class ScheduleBBSJSon
            {
                /// <summary>
                /// A null BBS list writes no key; an empty list writes an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }
                /// <summary>
                /// Nesting this class inside ScheduleBBSJSon changes only its C# name,
                /// ScheduleBBSJSon.BBSJSon, not the JSON shape.
                /// </summary>
                public class BBSJSon
                {
                    /// <summary>
                    /// The date is kept as a string and written verbatim, with no parsing or format
                    /// check.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    /// <summary>
                    /// Its type is declared further down in this file. A null value drops the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                    public long IntPayUs115QB { get; set; }
                    public long AddLITPlusIntrestPayable { get; set; }
                    /// <summary>
                    /// TotalOfBBS, TaxAndInterestPaid and NetBBSPayableOrRefund are stored
                    /// independently. TotalOfBBS 1000 with TaxAndInterestPaid 400 does not set
                    /// NetBBSPayableOrRefund to 600 here.
                    /// </summary>
                    public long TotalOfBBS { get; set; }
                    public long TaxAndInterestPaid { get; set; }
                    public long NetBBSPayableOrRefund { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }
                    /// <summary>
                    /// One challan deposit. BSRCode is a string and keeps leading zeros, but
                    /// SrlNoOfChaln is a long, so a serial supplied as 00123 is held and written as
                    /// 123.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }
                        /// <summary>
                        /// The nested bank and branch object is dropped when null; the other
                        /// challan fields are not.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }

                            public string NameOfBranch { get; set; }

                        }
                    }
                }
            }

            /// <summary>
            /// TotalAdditionalTax and NetTaxPayable are not computed from
            /// AdditionalIncTax18PercAbove, Surcharge12Perc, HealthEducationCess and TaxesPaid. The
            /// caller supplies every figure.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                /// <summary>
                /// The list of amounts by financial year is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTPSADtlsJson> ScheduleTPSADtls { get; set; }
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }
                /// <summary>
                /// The deposit detail list is omitted when null, independently of ScheduleTPSADtls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public long TotalAmountDeposited { get; set; }

                public class ScheduleTPSADtlsJson
                {
                    public string FinYr { get; set; }
                    public long Amount { get; set; }

                }

                /// <summary>
                /// This class holds bank and branch in the single string BankBranchName, whereas
                /// TaxPaymentOnDDTndBBSJson nests them in NameOfBankAndBranchJSOn. Copying a
                /// deposit between the two shapes means joining or splitting that text.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// TotBBSPayable is a stored value; it is not the sum of AddLITPayUs115QA, Surcharge
            /// and EducationCess unless the caller makes it so.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }

                public long Surcharge { get; set; }

                public long EducationCess { get; set; }

                public long TotBBSPayable { get; set; }

            }

            public class ScheduleFSIJson
            {
                /// <summary>
                /// One entry per country. A null list writes no key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// The four income heads share ScheduleFSIIncType. Assigning the same instance
                    /// to two of them makes both keys write the same numbers, and a change through
                    /// one shows in the other.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// TotalCountryWise is not computed from the four heads, and its type has no
                    /// DTAAReliefUs90or90A member.
                    /// </summary>
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// DTAAReliefUs90or90A is omitted when null or "", and written for any
                        /// other text. The method applies only while its name matches the property
                        /// name.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
                            else
                                return true;
                        }
                    }
                    public class TotalcountrywiseJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            /// <summary>
            /// Besides the ScheduleTR list, three members here are written conditionally through
            /// ShouldSerialize methods, and the remaining longs have no condition of their own.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// These totals are not derived from the ScheduleTR rows, so the caller keeps them
                /// in step with the list.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// The flag is omitted when null or "", so an unset flag produces no key rather
                /// than an empty string.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false;
                    else
                        return true;
                }

                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// The refund key is omitted only when the value is exactly 0. A negative value
                /// such as -5 is not zero and is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0) return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// This check is independent of the refund check. A non-empty AssmtYrTaxRelief with
                /// AmtTaxRefunded 0 writes the year key but not the refund key.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// One foreign tax row per country. ReliefClaimedUsSection is plain text with no check
            /// of allowed values.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }

            /// <summary>
            /// Each of the ten lists is dropped when null. A schedule that has only bank accounts,
            /// with every other list left null, writes just DetailsForiegnBank.
            /// </summary>
            public class ScheduleFAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }

            public class DetailsForiegnBankJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set; }
                /// <summary>
                /// AccOpenDate is plain text, not a parsed date, so its format is whatever the
                /// caller supplies.
                /// </summary>
                public string AccOpenDate { get; set; }
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }

            public class DtlsForeignCustodialAccJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string AccountNumber { get; set; }
                public string Status { get; set; }
                public string AccOpenDate { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }
            }

            public class DtlsForeignEquityDebtInterestJSon
            {
                public string CountryName { get; set; }
                /// <summary>
                /// CountryCode is a long here and in DtlsForeignCashValueInsuranceJSon, but a
                /// string in the other FA classes. It is written as a JSON number and cannot keep a
                /// leading zero, so copying a code between these classes needs a conversion.
                /// </summary>
                public long CountryCode { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string InterestAcquiringDate { get; set; }
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }

            public class DtlsForeignCashValueInsuranceJSon
            {
                public string CountryName { get; set; }
                /// <summary>
                /// Another long CountryCode, like in DtlsForeignEquityDebtInterestJSon.
                /// </summary>
                public long CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            public class DetailsFinancialInterestJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string NatureOfInt { get; set; }
                public string DateHeld { get; set; }
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                /// <summary>
                /// IncTaxSchNo is a string here but a long in DetailsImmovablePropertyJSon and
                /// DetailsOthAssetsJSon, so shared mapping code must convert between the two forms.
                /// </summary>
                public string IncTaxSchNo { get; set; }
            }

            public class DetailsImmovablePropertyJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string AddressOfProperty { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                /// <summary>
                /// A long schedule number is written as a JSON number, unlike the string form used
                /// for the same key in DetailsFinancialInterestJSon.
                /// </summary>
                public long IncTaxSchNo { get; set; }
            }

            public class DetailsOthAssetsJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfAsset { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                public long IncDrvAsset { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public long IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// IncAccuredTaxFlag is not tied to IncAccuredInAcc or IncOfferedAmt here. Both amounts
            /// are written whatever the flag holds.
            /// </summary>
            public class DetailsOfAccntsHvngSigningAuthJSon
            {
                public string NameOfInstitution { get; set; }
                public string AddressOfInstitution { get; set; }
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameMentionedInAccnt { get; set; }
                public string InstitutionAccountNumber { get; set; }
                public long PeakBalanceOrInvestment { get; set; }
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            public class DetailsOfTrustOutIndiaTrusteeJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfTrust { get; set; }
                public string AddressOfTrust { get; set; }
                /// <summary>
                /// Each party's name and address is a single string, so several trustees or
                /// beneficiaries have to be combined into one string by the caller.
                /// </summary>
                public string NameOfOtherTrustees { get; set; }
                public string AddressOfOtherTrustees { get; set; }
                public string NameOfSettlor { get; set; }
                public string AddressOfSettlor { get; set; }
                public string NameOfBeneficiaries { get; set; }
                public string AddressOfBeneficiaries { get; set; }
                public string DateHeld { get; set; }
                /// <summary>
                /// As with the signing-authority accounts, this flag does not gate IncDrvFromTrust
                /// or IncOfferedAmt; all three are written independently.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            public partial class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                /// <summary>
                /// The class is declared partial, so any other declaration of it adds members to
                /// the same JSON object as CountryName.
                /// </summary>
                public string CountryName { get; set; }
            }
        }
    }
}
