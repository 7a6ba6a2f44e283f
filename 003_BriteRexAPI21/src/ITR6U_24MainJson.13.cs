/*
 * Holds Newtonsoft.Json data classes that map one JSON document's schedules to C# objects:
 * pass-through income (nested and flat variants), MAT and MAT credit, buy-back tax,
 * transfer-pricing tax, section 115TD, foreign income, tax relief and foreign assets. No class
 * computes anything; every total, flag and date is a plain property the caller fills. Output is
 * shaped two ways: [JsonProperty(NullValueHandling.Ignore)] drops a null reference from the JSON,
 * and ShouldSerializeX methods, found by Newtonsoft through their names, drop a value when they
 * return false. Members without either are written even when null or zero, under Newtonsoft's
 * default settings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// When OS_Dividend is null the "OS_Dividend" key is left out entirely rather
                    /// than written as null; when set it carries the three-field amount shape
                    /// declared below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// Four-amount shape shared by all six capital-gains slots. Every field is a
                    /// non-nullable long, so a key missing from input deserializes to 0, and a 0 is
                    /// still written on output.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Each of the six slots is dropped from output when null. For example, with
                    /// only ShortTermCG set, the object serializes as {"ShortTermCG":{...}} and the
                    /// other five keys do not appear.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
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
                    /// Combines two shapes: the section 23FBB pair uses the three-amount type,
                    /// while the two exempt-income details wrap a section code around that same
                    /// three-amount type.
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
                    /// Three-amount shape without CurrYrLossShareByInvstFund, used by OS_Dividend,
                    /// OS_Others, TotalSec23FBB, Sec23FBB and SecBCIncExmptDtl.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// SectionCode has no Ignore attribute, so under default settings a null code
                    /// is written as "SectionCode":null, whereas a null SecBCIncExmptDtl is left
                    /// out.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            /// <summary>
            /// A flat counterpart to the nested SchedulePTIDtlsJson; the names differ only in
            /// letter case and scope, so they are separate types and cannot be assigned to each
            /// other. No member here has an Ignore attribute, so under default settings every unset
            /// reference is written as null.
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
            /// Same four fields as the nested SchedulePTITypeJson, but a distinct type, so values
            /// must be copied field by field between them.
            /// </summary>
            public class IncFromHPJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Every slot has its own class even though all six share the same four long fields;
            /// because the types differ, one slot's object cannot be reused in another.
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

            /// <summary>
            /// Four-amount holder for the ShortTermCG slot; unset fields serialize as 0.
            /// </summary>
            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Four-amount holder for the STCG_Sec111A slot, identical in layout to its siblings.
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
            /// Four-amount holder for the LongTermCG slot.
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
            /// Three-amount shape also repeated by OS_DividendJSon and OS_OthersJSon; it has no
            /// loss-share field, unlike the house-property and capital-gains holders.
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
            /// Carries only the two section 23FBB amounts; unlike the nested IncClmdPTIJson it has
            /// no exempt-income detail members and no Ignore attributes.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }

            /// <summary>
            /// Three-amount holder; nothing links it to Sec23fbb, so any total relation between
            /// them is left to the caller.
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
            /// Only DeductionsProfUs115JB is dropped when null; a null Additions, Deducts or
            /// AdditionsProfUs115JB, or a null flag string, is written as an explicit null under
            /// default settings.
            /// </summary>
            public class ScheduleMATJSon
            {
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                /// <summary>
                /// Nothing in this class derives BookProfUs115JB, DeemedTotalIncUs115JB or
                /// TaxPayableUs115JB from ProfAfterTaxPLAcnt and the adjustments; each is stored
                /// exactly as set.
                /// </summary>
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                /// <summary>
                /// A null DeductionsProfUs115JB is omitted from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }

            /// <summary>
            /// TotAdditions is an ordinary property; no code here sums the thirteen preceding
            /// fields into it, so it serializes whatever value was assigned, 0 if none.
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
            /// As with the additions, TotDeducts is not computed from the other eleven fields; it
            /// is written as assigned.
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
            /// Five-amount adjustment block whose TotalAdditions is likewise stored, not summed.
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
            /// Same five fields as AdditionsProfUs115JBJSon, including a total named
            /// TotalAdditions, so its JSON key is "TotalAdditions" too.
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
            /// Credit figures are stored as given; the totals, such as TotBalMATCredCF, are not
            /// derived from the UtilMATCredAvl rows.
            /// </summary>
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// A null list is omitted, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr
                {
                    get;set;
                }
                /// <summary>
                /// Newtonsoft finds this method by its name, ShouldSerialize plus the property
                /// name, and skips CurAssYr when it returns false; both null and "" yield false, so
                /// the key is dropped. Renaming the property without renaming this method silently
                /// removes the condition.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(this.CurAssYr))
                        return false;
                    else
                        return true;
                }
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }

            /// <summary>
            /// One row per year string in AssYr; nothing prevents two rows with the same AssYr or
            /// checks the row amounts against each other.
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

            /// <summary>
            /// A null BBS list is left out; each list element is one buy-back entry.
            /// </summary>
            public class ScheduleBBSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }

                public class BBSJSon
                {
                    /// <summary>
                    /// The declaration date is kept as a raw string; it is neither parsed nor
                    /// checked for format.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    /// <summary>
                    /// The JSON key comes from the property name, TaxPayOnDividDeclarOrPaid, not
                    /// from the type name; a null value is omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                    public long IntPayUs115QB { get; set; }
                    public long AddLITPlusIntrestPayable { get; set; }
                    /// <summary>
                    /// TotalOfBBS and NetBBSPayableOrRefund are stored values, not results computed
                    /// from the fields above.
                    /// </summary>
                    public long TotalOfBBS { get; set; }
                    public long TaxAndInterestPaid { get; set; }
                    public long NetBBSPayableOrRefund { get; set; }

                    /// <summary>
                    /// The challan payment list is dropped when null; an empty list is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// One deposit record; DateDep stays a string and BSRCode a string, while the
                    /// challan serial number and amount are longs.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }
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
            /// All the tax figures are plain longs set by the caller; NetTaxPayable is not derived
            /// from TotalAdditionalTax and TaxesPaid here.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                /// <summary>
                /// Since a long can never be null, this Ignore attribute never takes effect, and
                /// AdditionalIncTax18PercAbove is always written, including as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }
                /// <summary>
                /// A null list of deposits is omitted; each row holds one challan.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public long TotalAmountDeposited { get; set; }

                /// <summary>
                /// Unlike the buy-back records, bank and branch are a single string here rather
                /// than a nested object.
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
            /// Declared directly under ITRJSon and reached from BBSJSon through the enclosing
            /// scope; its four amounts are not summed into TotBBSPayable by any code here.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }

            /// <summary>
            /// Values, liabilities and interest are all stored as given; NetValAsst, FMVTotal and
            /// NetPaybleRefble are not calculated from the other fields.
            /// </summary>
            public class Schedule115TDJson
            {
                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                public string SpecifiedDateUs115TD
                {
                    get; set;
                }
                /// <summary>
                /// Newtonsoft calls this by naming convention, so SpecifiedDateUs115TD appears in
                /// output only when it is a non-empty string; null or "" drops the key.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    if (string.IsNullOrEmpty(this.SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;
                }

                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// Both this wrapper and its inner list ignore nulls: a null wrapper disappears,
                /// while a wrapper whose list is null is written as an empty object {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                    /// <summary>
                    /// One deposit row; DateDep is an unparsed string.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }

            /// <summary>
            /// A null ScheduleFSIDtls list is omitted from the output.
            /// </summary>
            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// One entry per country; the four income heads share ScheduleFSIIncType, and none
                /// of them has an Ignore attribute, so a null head is written as null under default
                /// settings.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// TotalCountryWise uses its own four-field type, which matches
                    /// ScheduleFSIIncType but lacks the DTAA string; no code here sums the heads
                    /// into it.
                    /// </summary>
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A
                        {
                            get;set;
                        }
                        /// <summary>
                        /// The DTAA relief string is written only when non-empty; a null or ""
                        /// value omits the key for that income head.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(this.DTAAReliefUs90or90A))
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
            /// Holds per-country rows together with totals that are stored separately; no code here
            /// adds the row amounts into TotalTaxOutsideIndia or TotalTaxReliefOutsideIndia.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// A null or empty flag is left out of the output rather than written as null or
                /// "".
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(this.TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// This check tests a number, not a string: AmtTaxRefunded is written only when
                /// nonzero. With 0 the key is dropped; with 500 it appears as "AmtTaxRefunded":500;
                /// a negative value is also written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (this.AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Like the flag above, the relief year is skipped when null or empty.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(this.AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// One row per country; ReliefClaimedUsSection has no ShouldSerialize method, so a null
            /// section is written as null, unlike the conditional strings in ScheduleTR1JSon.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }

            public partial class ScheduleFAJSon
            {
                /// <summary>
                /// Each of the five foreign-asset lists is omitted when null, so the output
                /// contains only the categories that were assigned, even if one of them is empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                /// <summary>
                /// A null DetailsFinancialInterest list is dropped like the other four.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }
            }
        }
    }
}
