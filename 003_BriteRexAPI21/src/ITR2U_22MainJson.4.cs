/*
 * Defines the data classes that Newtonsoft.Json maps to and from one JSON document. They cover
 * per-source income details, current-year and brought-forward set-off tables for each head,
 * carried-forward loss rows by year, and chapter deductions. The classes hold no logic beyond
 * storing values: totals, balances and after-set-off amounts are plain properties that whoever
 * fills the object must set. What reaches the JSON output is governed by two mechanisms,
 * NullValueHandling.Ignore on reference members and ShouldSerialize predicates that drop zero or
 * empty values; any other member is always written.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore only reacts to null: a null list is left out of the
                    /// output, but an empty list is still written as an empty JSON array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    /// <summary>
                    /// No attribute or predicate, so this long is always written, 0 included, and
                    /// stays 0 when the incoming JSON lacks the key.
                    /// </summary>
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    /// <summary>
                    /// Its elements have the same two fields as OthersGrossDtls but are a separate
                    /// type, so the two lists serialize under their own keys and can be changed
                    /// independently.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    /// <summary>
                    /// When null, the whole nested object is omitted rather than written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    /// <summary>
                    /// These four longs carry no predicate, so they are always written here, unlike
                    /// the same-named AmtNotDeductibleUs58 and ProfitChargTaxUs59 in
                    /// IncFromOwnHorseJson, which are dropped when zero.
                    /// </summary>
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long Increliefus89AOS { get; set; }
                    public long BalanceNoRaceHorse { get; set; }
                    /// <summary>
                    /// Holder for a list of nature-and-amount pairs; no property of the enclosing
                    /// class is typed with it.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// The two totals are independent properties: nothing here sums the per-year
                    /// rows into TotalIncomeBenefit or TotalTaxBenefit, so the code filling the
                    /// object must keep them in step.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// Kept as a free-form string; no format is checked on read or write.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }

                    /// <summary>
                    /// Same shape as PTIOthersGrossDtlsJson; a change to one type does not affect
                    /// the other.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }

                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is stored as given and is not computed from the
                    /// NRIDTAADtlsSchOS rows.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// One row per treaty entry; the three rate fields are doubles, so
                            /// fractional rates survive a round trip as JSON numbers.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCodeExcludingIndia { get; set; }
                                public string DTAAarticle { get; set; }
                                public double RateAsPerTreaty { get; set; }
                                /// <summary>
                                /// Without its predicate this string would be written as null under
                                /// default serializer settings; the method below drops it instead.
                                /// </summary>
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Newtonsoft.Json calls a public method named ShouldSerialize plus
                                /// the property name before writing that property. This one returns
                                /// true only for a non-null, non-empty string, so null and "" are
                                /// both omitted, while any other value, such as "X", is written.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return true;
                                    return false;
                                }
                                /// <summary>
                                /// No attribute or predicate, so under default serializer settings
                                /// a null value here is written as JSON null, not omitted.
                                /// </summary>
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// TotDeductions is stored, not derived; with Expenses 100 and Depreciation 50,
                    /// the code still writes whatever TotDeductions was set to.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }

                }
                /// <summary>
                /// Only two of the five longs have predicates: Receipts, DeductSec57 and
                /// BalanceOwnRaceHorse are always written, while the other two disappear from the
                /// output when zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Returns true for any non-zero value, negatives included: -5 is written and 0
                    /// is omitted. On deserialization the predicate has no effect.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule as the predicate above, applied to ProfitChargTaxUs59.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        return false;
                    }
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }
            /// <summary>
            /// Each head is a wrapper object with an IncCYLA child, and every head is null-ignored,
            /// so heads left unset vanish from the output. HP and OthSrcExclRaceHorse use their own
            /// types with one column fewer than the shared IncCYLAHeadJson.
            /// </summary>
            public class ScheduleCYLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }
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
                /// Shared by nine heads: Salary, STCG15Per, STCG30Per, STCGAppRate, STCGDTAARate,
                /// LTCG10Per, LTCG20Per, LTCGDTAARate and OthSrcRaceHorse. Any change here alters
                /// the JSON of all nine at once.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// IncOfCurYrAfterSetOff is a stored value; nothing subtracts the two
                        /// set-off columns from IncOfCurYrUnderThatHead.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// The child is still serialized under the key IncCYLA, but its type has no
                /// HPlossCurYrSetoff, so that column never appears for this head.
                /// </summary>
                public class HPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }
                    public class HPIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Mirror image of HPJson: its child type has HPlossCurYrSetoff but no
                /// OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }
                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// The totals and balances in these three classes are independent properties, and
                /// none is computed from the per-head rows above.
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
            /// Salary and OthSrcExclRaceHorse use SalaryOthSrcIncBFLAHeadJson, which has no
            /// BFlossPrevYrUndSameHeadSetoff column. The other nine heads use IncBFLAHeadJson.
            /// Every head is omitted when null.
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
                /// Always written, 0 included, and not derived from the per-head rows.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    public class SalaryOthSrcIncBFLAJson
                    {
                        /// <summary>
                        /// Only two columns: the income carried in from the current-year table and
                        /// the amount after brought-forward set-off.
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public class IncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                    /// <summary>
                    /// Unlike the Salary variant, this type has the middle column for the
                    /// brought-forward loss set off under the same head.
                    /// </summary>
                    public class IncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public class TotalBFLossSetOffJson
                {
                    /// <summary>
                    /// Stored total; it is not summed from the BFlossPrevYrUndSameHeadSetoff values
                    /// of the heads.
                    /// </summary>
                    public long TotBFLossSetoff { get; set; }
                }
            }
            /// <summary>
            /// Eight year slots are split by type: the four oldest, 8th to 5th, use
            /// LossCarryFwdWithoutLossDetailJson, and the four newest use
            /// LossCarryFwdLossDetailJson. Both inner objects serialize under the same key
            /// CarryFwdLossDetail. The four summary rows share LossSummaryDetailMainJson.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }
                /// <summary>
                /// Used for the four oldest year slots. Its inner type lacks OthSrcLossRaceHorseCF
                /// and has no zero-check on TotalHPPTILossCF.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }
                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// Under default settings a null date is written as JSON null, since no
                        /// attribute applies here.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        /// <summary>
                        /// Drops the property when zero and writes any non-zero value, negatives
                        /// included. The same rule applies to TotalLTCGPTILossCF below.
                        /// </summary>
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            if (TotalSTCGPTILossCF != 0)
                                return true;
                            return false;
                        }
                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            if (TotalLTCGPTILossCF != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// No predicate, so this value is written even when zero, unlike the same
                        /// field in CarryFwdLossDetailJson.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                    }
                }
                /// <summary>
                /// Used for the four newest year slots. Every long in its inner type has a
                /// zero-check, so a row with all zeros serializes as just DateOfFiling.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            if (TotalSTCGPTILossCF != 0)
                                return true;
                            return false;
                        }
                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            if (TotalLTCGPTILossCF != 0)
                                return true;
                            return false;
                        }
                        public long TotalHPPTILossCF { get; set; }
                        /// <summary>
                        /// This predicate and the one for OthSrcLossRaceHorseCF follow the same
                        /// rule: 0 is omitted, and any other value, such as -1200, is written.
                        /// </summary>
                        public bool ShouldSerializeTotalHPPTILossCF()
                        {
                            if (TotalHPPTILossCF != 0)
                                return true;
                            return false;
                        }
                        public long OthSrcLossRaceHorseCF { get; set; }
                        public bool ShouldSerializeOthSrcLossRaceHorseCF()
                        {
                            if (OthSrcLossRaceHorseCF != 0)
                                return true;
                            return false;
                        }
                    }
                }
                /// <summary>
                /// The summary type has no predicates, so all four totals are written even when
                /// zero. This differs from the year rows, which drop zeros.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    public class LossSummaryDetailJson
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
            }
            public partial class ScheduleVIAJson
            {
                /// <summary>
                /// Two parallel deduction blocks, each omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                /// <summary>
                /// The long fields are always written. Only the three string type fields are
                /// null-ignored. TotalChapVIADeductions is stored as given, not summed from the
                /// sections.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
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
                    public long Section80TTB  { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                public partial class DeductUndChapVIAJson
                {
                    /// <summary>
                    /// DeductUndChapVIAJson repeats only the first ten section fields of
                    /// UsrDeductUndChapVIAJson, from Section80C through Section80EE. It is a
                    /// separate type with no type fields, and nothing here copies values from the
                    /// other block.
                    /// </summary>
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
                }
            }
        }
    }
}
