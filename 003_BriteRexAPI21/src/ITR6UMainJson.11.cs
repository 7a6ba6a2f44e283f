/*
 * Plain data classes that Newtonsoft.Json writes as the nested JSON of the schedules under
 * ITR6UMainJson.ITRJSon. These include the PTI detail blocks, the MAT and MATC schedules, BBS,
 * TPSA, FSI, TR and FA. There is no logic beyond properties: the JSON's shape follows the nesting
 * of property types, and each JSON key is the C# property name because no JsonProperty supplies a
 * name. Whether a member is written out is controlled two ways. NullValueHandling.Ignore drops a
 * null reference, and ShouldSerialize methods, which Newtonsoft finds by naming convention, drop
 * empty strings or one zero amount. Amounts are long, so they default to 0 and are written unless
 * such a method says otherwise.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// Six capital-gain buckets, each typed as SchedulePTITypeJson. A bucket left
                    /// null is left out of the JSON rather than written as null, so a caller fills
                    /// only the buckets it has values for.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// The blank line between this attribute and the property does not detach
                        /// it; the attribute still applies to ShortTermCG, as with every attribute
                        /// followed by a blank line in this file.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LongTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }


                    /// <summary>
                    /// Two SchedulePTITypeOS23FBBJson amount blocks and two exempt-income detail
                    /// blocks. Each is optional in output because its null value is skipped.
                    /// </summary>
                    public class IncClmdPTIJson
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// The three amounts are non-nullable longs, so a fresh instance writes 0 for
                    /// each, and an amount never set looks the same in the JSON as a real zero.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// SectionCode has no ignore rule, so under default serializer settings a null
                    /// code is written as JSON null, while a null SecBCIncExmptDtl is left out
                    /// entirely.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }


            }
        }
        public partial class ITRJSon
        {


            /// <summary>
            /// This is ITRJSon.SchedulePTIDtlsJSon, a different type from
            /// SchedulePTIJson.SchedulePTIDtlsJson above, because C# names are case-sensitive. The
            /// two trees share no classes, so changing one shape does not change the other. No
            /// member here has an ignore rule, so under default settings each null child or string
            /// is written as null.
            /// </summary>
            public class SchedulePTIDtlsJSon
            {
                public string InvstmntCvrdUs115UA115UB { get; set; }

                public string BusinessName { get; set; }

                public string BusinessPAN { get; set; }

                public IncFromHPJSon IncFromHP { get; set; }

                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }

                public IncOthSrcJSon IncOthSrc { get; set; }

                public OS_DividendJSon OS_Dividend { get; set; }

                public OS_OthersJSon OS_Others { get; set; }

                public IncClmdPTIJSon IncClmdPTI { get; set; }
            }

            /// <summary>
            /// Four longs. Unlike the three-amount blocks further down, it adds
            /// CurrYrLossShareByInvstFund, which gives it the same field set as the six
            /// capital-gain classes that follow.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Each of the six members has its own class, although all six classes declare the same
            /// four long fields. C# treats them as unrelated types, so moving values from one
            /// bucket to another takes field-by-field assignment; the JSON keys inside each bucket
            /// are identical either way.
            /// </summary>
            public class CapitalGainsPTIJSon
            {
                public ShortTermCGJSOn ShortTermCG { get; set; }

                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }

                public STCG_OthersJSon STCG_Others { get; set; }

                public LongTermCGJSon LongTermCG { get; set; }

                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }

                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }

            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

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
            /// IncOthSrcJSon, OS_DividendJSon and OS_OthersJSon each repeat the three fields of
            /// SchedulePTITypeOS23FBBJson as separate types, so they produce the same keys but
            /// cannot be assigned to one another.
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
            /// Unlike IncClmdPTIJson in the nested tree, this carries only the two 23FBB blocks and
            /// no exempt-income details. Neither block is skipped when null.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }

                public Sec23fbb Sec23FBB { get; set; }
            }

            /// <summary>
            /// The class name is lower-case, but the JSON key comes from the property name
            /// TotalSec23FBB, so the class name never appears in output and can be renamed without
            /// changing the JSON.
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
            /// Flags are kept as strings and amounts as longs. Of the four child blocks, only
            /// DeductionsProfUs115JB is skipped when null; Additions, Deducts and
            /// AdditionsProfUs115JB are written as null under default settings. Totals such as
            /// BookProfUs115JB, DeemedTotalIncUs115JB and TaxPayableUs115JB are stored values that
            /// nothing here computes from the parts.
            /// </summary>
            public class ScheduleMATJSon
            {
                public string PLAcntPrepSchedVICompAct { get; set; }

                public string PLAcctFlg { get; set; }

                public string PLAcntPrepAsperAGM { get; set; }

                public long ProfAfterTaxPLAcnt { get; set; }

                public AdditionsJSon Additions { get; set; }

                public DeductsJSOn Deducts { get; set; }

                public long BookProfUs115JB { get; set; }

                public string FinancialStamentFlag { get; set; }

                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }

                public long DeemedTotalIncUs115JB { get; set; }

                public long TaxPayableUs115JB { get; set; }

            }

            /// <summary>
            /// TotAdditions is not derived from the other fields. For example, setting
            /// ITPaidInclDefTax = 100 and GainClauseK = 50 leaves TotAdditions at 0 until the
            /// caller assigns 150 itself.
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
            /// As with AdditionsJSon, TotDeducts is a plain stored long; the code filling this
            /// object must keep it in step with the other deduction fields.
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
            /// AdditionsProfUs115JBJSon and DeductionsProfUs115JBJSon declare the same five
            /// property names, so their JSON keys are identical. Only the parent keys
            /// AdditionsProfUs115JB and DeductionsProfUs115JB tell them apart in output.
            /// </summary>
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                public long OneFifthTransitionAmt { get; set; }

                public long OthersInclResidualAdjust { get; set; }

                public long TotalAdditions { get; set; }
            }

            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                public long OneFifthTransitionAmt { get; set; }

                public long OthersInclResidualAdjust { get; set; }

                public long TotalAdditions { get; set; }
            }

            /// <summary>
            /// UtilMATCredAvl is skipped only when null; an empty list is still written as []
            /// because NullValueHandling does not look inside collections.
            /// </summary>
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }

                public long TaxOthProvCurrAssYr { get; set; }

                public long AmtOfTaxWithCred { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }

                /// <summary>
                /// CurAssYr is written as an explicit property with a backing field. Its
                /// serialization is governed by ShouldSerializeCurAssYr, which Newtonsoft locates
                /// by the prefix ShouldSerialize plus the exact property name.
                /// </summary>
                private string _CurAssYr;
                public string CurAssYr
                {
                    get { return _CurAssYr; }
                    set { _CurAssYr = value; }
                }
                /// <summary>
                /// Newtonsoft calls this before writing CurAssYr and leaves the key out when it
                /// returns false. A null or empty value drops the key, but a whitespace-only value
                /// such as " " is still written because IsNullOrEmpty does not trim. Renaming
                /// CurAssYr without renaming this method quietly turns the check off.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(CurAssYr))
                        return false;
                    else
                        return true;
                }

                public long MATCredGrossCurAY { get; set; }

                public long BalMATCredCFCurAY { get; set; }

                /// <summary>
                /// These Tot fields are independent of the UtilMATCredAvl list. With two entries
                /// whose MATCredGross values are 200 and 300, TotMatCredGross reads 500 only if the
                /// caller writes 500 into it.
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
            /// One element of UtilMATCredAvl. AssYr has no ShouldSerialize method, so unlike
            /// CurAssYr a null AssYr is written as JSON null under default settings.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<BBSJSon> BBS { get; set; }

                /// <summary>
                /// DateOfDeclareDividProfDomesComp is a plain string, so no date parsing or format
                /// check happens here and the text set is the text written. Only
                /// TaxPayOnDividDeclarOrPaid and TaxPaymentOnDDTndBBS are dropped when null; every
                /// long is always written.
                /// </summary>
                public class BBSJSon
                {
                    public string DateOfDeclareDividProfDomesComp { get; set; }

                    public long CmpBuyBckShrAmt { get; set; }

                    public long CmpRecShrAmt { get; set; }

                    public long CmpDistIncm { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }

                    public long IntPayUs115QB { get; set; }

                    public long AddLITPlusIntrestPayable { get; set; }

                    public long TotalOfBBS { get; set; }

                    public long TaxAndInterestPaid { get; set; }

                    public long NetBBSPayableOrRefund { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// SrlNoOfChaln is a long, so it is written as a JSON number and any leading
                    /// zeros in the source value are lost. BSRCode is a string and keeps its text
                    /// exactly as set.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }

                        public string BSRCode { get; set; }

                        public long SrlNoOfChaln { get; set; }

                        public long Amt { get; set; }

                        /// <summary>
                        /// Nested one level deeper. The whole object is omitted when
                        /// NameOfBankAndBranch is null, but once present its two strings are
                        /// written even when null.
                        /// </summary>
                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }

                            public string NameOfBranch { get; set; }
                        }
                    }
                }
            }

            /// <summary>
            /// Amounts such as AdditionalIncTax18PercAbove, Surcharge12Perc, TotalAdditionalTax and
            /// NetTaxPayable are stored as set. No rate or subtraction is applied in this class,
            /// and both lists are skipped only when null.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleTPSADtlsJson> ScheduleTPSADtls { get; set; }

                public long AdditionalIncTax18PercAbove { get; set; }

                public long Surcharge12Perc { get; set; }

                public long HealthEducationCess { get; set; }

                public long TotalAdditionalTax { get; set; }

                public long TaxesPaid { get; set; }

                public long NetTaxPayable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public long TotalAmountDeposited { get; set; }

                /// <summary>
                /// FinYr is free text, paired with one long amount per row of ScheduleTPSADtls.
                /// </summary>
                public class ScheduleTPSADtlsJson
                {
                    public string FinYr { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Holds the same deposit data as TaxPaymentOnDDTndBBSJson, but the bank name is
                /// flattened into one BankBranchName string and Amount replaces Amt. Sharing one
                /// class between the two would change their JSON keys.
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
            /// Type of BBSJSon.TaxPayOnDividDeclarOrPaid. TotBBSPayable is stored rather than
            /// summed from AddLITPayUs115QA, Surcharge and EducationCess.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// One row per country. The four income heads share ScheduleFSIIncType, while
                /// TotalCountryWise uses its own class with the same four longs but no
                /// DTAAReliefUs90or90A, so the total row never carries that string.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    public ScheduleFSIIncType IncFromHP { get; set; }

                    public ScheduleFSIIncType IncFromBusiness { get; set; }

                    public ScheduleFSIIncType IncCapGain { get; set; }

                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                        private string _DTAAReliefUs90or90A;
                        public string DTAAReliefUs90or90A
                        {
                            get { return _DTAAReliefUs90or90A; }
                            set { _DTAAReliefUs90or90A = value; }
                        }
                        /// <summary>
                        /// This follows the same convention as ShouldSerializeCurAssYr and is
                        /// checked per instance. IncFromHP can therefore write the key while
                        /// IncCapGain in the same row omits it.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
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
            /// Mixes three skip rules: a null ScheduleTR list is dropped, the two strings are
            /// dropped when null or empty, and AmtTaxRefunded is dropped at zero. The four total
            /// longs are always written and are not computed from the ScheduleTR rows.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleTRJSon> ScheduleTR { get; set; }

                public long TotalTaxOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                private string _TaxPaidOutsideIndFlg;
                public string TaxPaidOutsideIndFlg
                {
                    get { return _TaxPaidOutsideIndFlg; }
                    set { _TaxPaidOutsideIndFlg = value; }
                }
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                private long _AmtTaxRefunded;
                public long AmtTaxRefunded
                {
                    get { return _AmtTaxRefunded; }
                    set { _AmtTaxRefunded = value; }
                }
                /// <summary>
                /// This is the only long in this file with a zero test, and it reads the backing
                /// field directly. AmtTaxRefunded = 0 gives no key, 1500 gives
                /// "AmtTaxRefunded":1500, and a negative value is nonzero and is written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (_AmtTaxRefunded == 0)
                        return false;
                    else
                        return true;
                }
                private string _AssmtYrTaxRelief;
                public string AssmtYrTaxRelief
                {
                    get { return _AssmtYrTaxRelief; }
                    set { _AssmtYrTaxRelief = value; }
                }
                /// <summary>
                /// Same null-or-empty rule as ShouldSerializeTaxPaidOutsideIndFlg, applied to
                /// AssmtYrTaxRelief on its own, so either string can appear without the other.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }

            }

            /// <summary>
            /// One relief row per country. TaxPaidOutsideIndia values across rows, for example 400
            /// and 600, feed no total automatically; ScheduleTR1JSon.TotalTaxOutsideIndia stays 0
            /// unless the caller sets 1000.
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
            /// Each list is skipped when null, and an empty list is still written as []. A caller
            /// that wants a category absent from the JSON must leave its list null rather than
            /// empty.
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

            /// <summary>
            /// ZipCode, ForeignAccountNumber and AccOpenDate are strings, so leading zeros and
            /// letters pass through unchanged. The three balances are longs and are always written,
            /// including 0.
            /// </summary>
            public class DetailsForiegnBankJSon
            {
                public string CountryName { get; set; }

                public string CountryCode { get; set; }

                public string Bankname { get; set; }

                public string AddressOfBank { get; set; }

                public string ZipCode { get; set; }

                public string ForeignAccountNumber { get; set; }

                public string OwnerStatus { get; set; }

                public string AccOpenDate { get; set; }

                public long PeakBalanceDuringYear { get; set; }

                public long ClosingBalance { get; set; }

                public long IntrstAccured { get; set; }
            }

            /// <summary>
            /// Mirrors the bank row under different key names (FinancialInstName, Status,
            /// PeakBalanceDuringPeriod) and adds GrossAmtPaidCredited and NatureOfAmount, so the
            /// two row types cannot stand in for each other in the JSON.
            /// </summary>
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

            public partial class DtlsForeignEquityDebtInterestJSon
            {
                public string CountryName { get; set; }

                /// <summary>
                /// CountryCode is a long in this class and is written as a JSON number, whereas the
                /// other country rows in these schedules hold it as a string. A code entered with a
                /// leading zero loses that zero here.
                /// </summary>
                public long CountryCode { get; set; }

                public string NameOfEntity { get; set; }

                public string AddressOfEntity { get; set; }

                public string ZipCode { get; set; }

                public string NatureOfEntity { get; set; }
            }
        }
    }
}
