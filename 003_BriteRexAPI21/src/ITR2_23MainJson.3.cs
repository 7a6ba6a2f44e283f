/*
 * Defines nested Json.NET data classes for parts of an ITRJson object inside ITR2_23MainJson:
 * Schedule OS income details, the ScheduleCYLA and ScheduleBFLA set-off tables, ScheduleCFL
 * carry-forward rows, ScheduleVIA deductions, Schedule80D and two Schedule80G properties. The
 * classes only hold values. Their only logic is a few ShouldSerialize methods, so callers fill the
 * properties and Json.NET turns the object tree into JSON or reads JSON back into it. No
 * JsonProperty here sets PropertyName, so JSON keys come from the C# property names, and renaming
 * a property renames its key. Reference-typed members marked NullValueHandling.Ignore are left out
 * of the output when null, while long and double members are always written and default to 0.
 */
using System.Collections.Generic;

using Newtonsoft.Json;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{

    public partial class ITR2_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Pairs a per-year list of rows with two totals. Nothing here sums the rows,
                    /// so TotalIncomeBenefit and TotalTaxBenefit must be set by the caller and can
                    /// differ from what the list adds up to.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        /// <summary>
                        /// A null list is left out of the JSON entirely, but an empty list is still
                        /// written as [], so leaving the property unset gives different output from
                        /// assigning an empty List.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        /// <summary>
                        /// Written as 0 when never assigned, because a long cannot be null and has
                        /// no ignore rule.
                        /// </summary>
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }

                        /// <summary>
                        /// One row of the list. AssessmentYear is a free string, and nothing in
                        /// this class checks its format.
                        /// </summary>
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// This string has no ignore attribute, so a null value follows the
                            /// serializer's own null setting; under Json.NET defaults it is written
                            /// as null.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }

                        }


                    }

                    /// <summary>
                    /// OthersGrossDtlsJson and PTIOthersGrossDtlsJson have the same two members but
                    /// are separate types, so a change to one is not picked up by the other.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription    { get; set; }
                        /// <summary>
                        /// Holds whole numbers only, so a fractional amount has to be rounded by
                        /// the caller before it is assigned.
                        /// </summary>
                        public long SourceAmount { get; set; }
                    }

                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription    { get; set; }
                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// Holds one total and an optional nested list of per-country rows.
                    /// TotalAmtTaxUsDTAASchOs is not derived from those rows here.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }

                        /// <summary>
                        /// When NRIOsDTAA is null the whole key disappears. When it exists but its
                        /// list is null, it is written as an empty object {}.
                        /// </summary>
                        [JsonProperty( NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// Each row mixes amounts, strings and rates. The three rate fields are
                            /// double, so Json.NET writes them with a decimal point; for example, 0
                            /// becomes 0.0.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// Whole-number amount, always written, even when it is 0.
                                /// </summary>
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCodeExcludingIndia { get; set; }
                                public string DTAAarticle { get; set; }
                                public double RateAsPerTreaty { get; set; }
                                /// <summary>
                                /// Unlike the other strings in this row, TaxRescertifiedFlag is
                                /// written only when the method below allows it.
                                /// </summary>
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Json.NET finds this method by the ShouldSerialize prefix plus
                                /// the property name and calls it before writing
                                /// TaxRescertifiedFlag. Null and "" return false, so the key is
                                /// omitted; any other string, even a single space, returns true.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                    {
                                        return true;
                                    }
                                    return false;
                                }
                                /// <summary>
                                /// ItemNoincl has no such method, so a null value here follows the
                                /// serializer's own null setting.
                                /// </summary>
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }


                    /// <summary>
                    /// Groups deduction amounts with TotDeductions. The total is a plain property
                    /// that nothing here recomputes, so it stays 0 unless assigned, even when the
                    /// other fields are set.
                    /// </summary>
                    public class DeductionsJson
                    {
                        /// <summary>
                        /// Each deduction amount is written even at 0, because there is no
                        /// ShouldSerialize method or ignore rule for it.
                        /// </summary>
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written, while the two
                /// middle amounts are dropped when zero by their ShouldSerialize methods. Nothing
                /// computes BalanceOwnRaceHorse from the other amounts.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Returns true for any non-zero value, negatives included: 0 leaves
                    /// AmtNotDeductibleUs58 out, while -5 or 12 is written. Json.NET matches this
                    /// method to the property by name, so renaming the property without renaming
                    /// the method silently turns the check off.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                        {
                            return true;
                        }
                        return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule as above for ProfitChargTaxUs59: a value of 0 leaves the key out
                    /// instead of writing 0.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                        {
                            return true;
                        }
                        return false;
                    }
                    /// <summary>
                    /// Always written. It is stored as assigned, not worked out from Receipts or
                    /// the deductions.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }

            /// <summary>
            /// Each head property is optional and left out when null, so a caller fills only the
            /// heads it needs. The last three properties hold summary objects of their own types.
            /// </summary>
            public class ScheduleCYLAJson
            {
                /// <summary>
                /// Salary shares IncCYLAHeadJson with the capital-gain heads and OthSrcRaceHorse;
                /// that type carries both HPlossCurYrSetoff and OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
                /// <summary>
                /// HP uses its own HPJson type, which has no HPlossCurYrSetoff member, so that
                /// field cannot be written for this head.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJson HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }
                /// <summary>
                /// OthSrcExclRaceHorse likewise uses a narrower type, which has no
                /// OthSrcLossNoRaceHorseSetoff member.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                /// <summary>
                /// Wraps the figures in an IncCYLA object, so each head appears in JSON with a
                /// single IncCYLA key. A head whose IncCYLA is null is written as {}.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// The four amounts are independent properties. IncOfCurYrAfterSetOff is
                        /// stored, not computed from the other three, so it keeps 0 until a caller
                        /// assigns it.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                }

                public class HPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }
                    /// <summary>
                    /// Has three of the four IncCYLAJson fields, so an IncCYLAJson value cannot be
                    /// assigned here; the fields must be copied one by one.
                    /// </summary>
                    public class HPIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                }

                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }
                    /// <summary>
                    /// Another three-field variant, this one without OthSrcLossNoRaceHorseSetoff,
                    /// so it needs its own field-by-field mapping.
                    /// </summary>
                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }

                /// <summary>
                /// The three summary types hold two longs each, always written, and no code here
                /// links them to the per-head rows.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

            }

            /// <summary>
            /// Follows the ScheduleCYLA layout with IncBFLA wrappers. Salary and
            /// OthSrcExclRaceHorse use SalaryOthSrcIncBFLAHeadJson, which has no
            /// BFlossPrevYrUndSameHeadSetoff, while the other heads use IncBFLAHeadJson.
            /// </summary>
            public class ScheduleBFLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson HP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG15Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG10Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG20Per { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                /// <summary>
                /// The only plain number at this level. It is always written, as 0 if unset, even
                /// when every head above is null.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// Two-field variant: its IncBFLA object carries only IncOfCurYrUndHeadFromCYLA and
                /// IncOfCurYrAfterSetOffBFLosses.
                /// </summary>
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                public class IncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                    /// <summary>
                    /// Three values stored side by side; none is derived from the others in this
                    /// class.
                    /// </summary>
                    public class IncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                /// <summary>
                /// Holds the single TotBFLossSetoff figure, written as 0 when unassigned.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                }
            }

            /// <summary>
            /// Rows run from LossCFFromPrev8thYearFromAY down to LossCFFromPrevYrToAY. The four
            /// oldest use LossCarryFwdWithoutLossDetailJson and the four newest use
            /// LossCarryFwdLossDetailJson, which adds OthSrcLossRaceHorseCF. The four summaries
            /// share LossSummaryDetailMainJson.
            /// </summary>
            public class ScheduleCFLJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev8thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev7thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev6thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev5thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev4thYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev3rdYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev2ndYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrevYrToAY { get; set; }
                /// <summary>
                /// The four summary properties reuse one type, so a change to LossSummaryDetailJson
                /// changes all four JSON objects at once.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Both row wrappers name their member CarryFwdLossDetail, so the JSON key is the
                /// same for older and newer rows even though the C# types differ.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// DateOfFiling is a plain string. No date parsing or formatting happens in
                        /// these classes, so the text is written exactly as the caller supplies it.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                    }
                }

                public class LossCarryFwdLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        /// <summary>
                        /// Present only in the newer-row type; the older rows have no member that
                        /// can hold this amount.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                public class LossSummaryDetailMainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// Has the same four amounts as the newer row type, without DateOfFiling and
                    /// declared in a different order.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }

            }

            /// <summary>
            /// Holds two deduction sets of nearly the same shape; UsrDeductUndChapVIAJson also
            /// carries three optional string type fields that DeductUndChapVIAJson does not have.
            /// </summary>
            public class ScheduleVIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// All longs are written, 0 included; only the three UsrType strings are dropped
                /// when null.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    /// <summary>
                    /// Left out when null, unlike the longs around it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    public long Section80DD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Not computed from the section fields; it is stored as given.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Has the same section fields as UsrDeductUndChapVIAJson but none of the UsrType
                /// strings, so mapping one to the other needs a field-by-field copy.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80RRB { get; set; }
                    public long Section80QQB { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
            }

            /// <summary>
            /// Has one optional nested object; when it is null the schedule is written as {}.
            /// </summary>
            public class Schedule80DJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

                /// <summary>
                /// Two string flags with no ignore rule sit among longs that are always written.
                /// EligibleAmountOfDedn is stored, not derived from the premium, check-up and
                /// expense fields.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// A null flag follows the serializer's own null handling, so under Json.NET
                    /// defaults it appears as null instead of being left out.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Independent of SeniorCitizenFlag; setting one flag does not change the other
                    /// or any amount.
                    /// </summary>
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }

            }

            public partial class Schedule80GJson   
            {
                /// <summary>
                /// Both donation properties are left out when null, so these two members add
                /// nothing to the output unless a caller assigns them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
            }

        }
    }
}
