/*
 * Describes the JSON shape of several return schedules as nested plain classes that
 * Newtonsoft.Json reads and writes by reflection, with no logic beyond deciding what gets emitted.
 * Output is trimmed in two ways: properties marked with NullValueHandling.Ignore disappear when
 * null, and ShouldSerializeX methods, which Newtonsoft calls by name for property X, drop zero
 * amounts and empty edit flags. Each schedule nests a wrapper class per income head that holds one
 * shared row type, so the JSON nests one level deeper than the head name. Totals and balances are
 * plain settable values that callers must fill in consistently before serializing.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleOSJSon
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Newtonsoft finds this method by its name and calls it before writing
                    /// AmtNotDeductibleUs58, so a value of 0 is left out of the JSON entirely. An
                    /// unset long is also 0, so unset and explicitly zero cannot be told apart in
                    /// the output. Reading JSON is unaffected: a missing key simply leaves the
                    /// property at 0.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0L)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Written only when non-zero, through the ShouldSerialize method below; for
                    /// example, 1500 is emitted and 0 is omitted.
                    /// </summary>
                    public long ProfitChargTaxUs59 { get; set; }

                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (this.ProfitChargTaxUs59 != 0L)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Neither this amount nor BalanceNoRaceHorse has a ShouldSerialize method, so
                    /// both are written even when they are 0.
                    /// </summary>
                    public long Increliefus89AOS { get; set; }

                    /// <summary>
                    /// Set directly by callers; nothing in this class derives it from the other
                    /// amounts.
                    /// </summary>
                    public long BalanceNoRaceHorse { get; set; }

                    /// <summary>
                    /// Groups per-year detail rows with two totals; the totals are not computed
                    /// from the rows here, so a caller that edits the list must update
                    /// TotalIncomeBenefit and TotalTaxBenefit itself.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        /// <summary>
                        /// A null list is omitted, but an empty list is still written as an empty
                        /// JSON array, so leave it null when there are no rows.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                        public long TotalIncomeBenefit { get; set; }

                        public long TotalTaxBenefit { get; set; }

                        /// <summary>
                        /// One row per assessment year; AssessmentYear is a free string with no
                        /// format check, and it is written as null when unset.
                        /// </summary>
                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { get; set; }

                            public long IncomeBenefit { get; set; }

                            public long TaxBenefit { get; set; }
                        }
                    }

                    /// <summary>
                    /// Has the same two members as PTIOthersGrossDtlsJson but is a separate type,
                    /// so an instance of one cannot be assigned where the other is expected.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// TotalAmtTaxUsDTAASchOs is always written, while the NRIOsDTAA block is
                    /// dropped when null; the total is not summed from the rows.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// Same rule as the other lists: null is omitted, an empty list is
                            /// written as an empty array.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// One treaty row; the three rates are doubles and go into the JSON as
                            /// decimal numbers, while DTAAamt stays a whole long.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                public string CountryName { get; set; }

                                public string CountryCodeExcludingIndia { get; set; }

                                public string DTAAarticle { get; set; }

                                /// <summary>
                                /// Stored as a double, so fractional rates keep their decimals, and
                                /// values that binary floating point cannot hold exactly may print
                                /// with extra digits.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }

                                public string TaxRescertifiedFlag { get; set; }

                                public string ItemNoincl { get; set; }

                                public double RateAsPerITAct { get; set; }

                                /// <summary>
                                /// Independent of RateAsPerTreaty and RateAsPerITAct; no selection
                                /// between them is made in this class, so callers must set it.
                                /// </summary>
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }

                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public long SourceAmount { get; set; }
                    }

                    /// <summary>
                    /// Every field is always written; TotDeductions is not summed from the others,
                    /// so it can drift from them unless the caller sets it to match.
                    /// </summary>
                    public class DeductionsJSon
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
                /// Shares the zero-suppression rule of the class above for its two section amounts,
                /// while Receipts, DeductSec57 and BalanceOwnRaceHorse are always written.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }

                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    /// <summary>
                    /// Returns false for 0, so that key is absent from the output rather than
                    /// written as 0.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (this.AmtNotDeductibleUs58 != 0L)
                            return true;
                        else
                            return false;
                    }

                    public long ProfitChargTaxUs59 { get; set; }

                    /// <summary>
                    /// Same zero check as above: a negative or positive value is emitted, only
                    /// exactly 0 is dropped.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (this.ProfitChargTaxUs59 != 0L)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Not derived here from Receipts minus deductions; callers keep it consistent.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }

                /// <summary>
                /// The DateRangeTypeOSJson wrappers here carry no NullValueHandling attribute, so a
                /// null DateRange follows the serializer's settings and, under the defaults,
                /// appears as an explicit null.
                /// </summary>
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Unlike most siblings, this one uses DateRangeTypeJson and is omitted when null;
                /// swapping the type changes the JSON shape under this key.
                /// </summary>
                public class IncFrmOnGamesJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDAaiiiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                /// <summary>
                /// Also uses DateRangeTypeJson with null suppression, unlike its neighbours that
                /// use DateRangeTypeOSJson.
                /// </summary>
                public class DividendIncUs115A1aAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }

            /// <summary>
            /// Each head holds one IncCYLAJson row; the totals and balances at the bottom are
            /// separate objects that are not computed from those rows.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                public string CYLAEditFlag { get; set; }

                /// <summary>
                /// String.IsNullOrEmpty does not trim, so null and an empty string are both
                /// omitted, but a single space is still written.
                /// </summary>
                public bool ShouldSerializeCYLAEditFlag()
                {
                    if (String.IsNullOrEmpty(this.CYLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Dropped when null, so an absent head produces no key at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                /// <summary>
                /// The capital-gain heads and IncOSDTAA have no NullValueHandling attribute, so
                /// under default settings a null one is written as an explicit null key.
                /// </summary>
                public STCG20PerJson STCG20Per { get; set; }

                public STCG30PerJson STCG30Per { get; set; }

                public STCGAppRateJson STCGAppRate { get; set; }

                public STCGDTAARateJson STCGDTAARate { get; set; }

                public LTCG12_5PerJson LTCG12_5Per { get; set; }

                public LTCGDTAARateJson LTCGDTAARate { get; set; }

                /// <summary>
                /// Dropped when null, like the other heads that carry the attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// The three summary blocks are omitted when null and hold caller-supplied figures.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Every head wrapper has one IncCYLA member, so the JSON path is the head name
                /// then IncCYLA then the amounts.
                /// </summary>
                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class HPJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG15PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG20PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG30PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCGAppRateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCG10PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCG12_5PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCG20PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class OthSrcExclRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class OthSrcRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class IncOSDTAAJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// Current-year loss totals per source; nothing here checks them against the setoff
                /// figures in IncCYLAJson.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }

                    public long TotBusLoss { get; set; }

                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Row shared by every head in this schedule; the income before and after setoff
                /// are always written, while the three setoff columns are written only when
                /// non-zero.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// Returns false for 0, so a head with no house-property setoff has no such key
                    /// in its row.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (this.HPlossCurYrSetoff != 0L)
                            return true;
                        else
                            return false;
                    }

                    public long BusLossSetoff { get; set; }

                    /// <summary>
                    /// Same rule for business loss setoff.
                    /// </summary>
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (this.BusLossSetoff != 0L)
                            return true;
                        else
                            return false;
                    }

                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    /// <summary>
                    /// Same rule for the other-sources loss setoff.
                    /// </summary>
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (this.OthSrcLossNoRaceHorseSetoff != 0L)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Always written, even as 0; it is not computed from the income and setoffs,
                    /// so the caller must keep it equal to their result.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                /// <summary>
                /// Totals across heads; callers must keep them matching the per-head setoff values.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }

                    public long TotBusLossSetoff { get; set; }

                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                /// <summary>
                /// Remaining loss balances, written as given with no check against the totals
                /// above.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }

                    public long BalBusLossAftSetoff { get; set; }

                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }

            /// <summary>
            /// Several nested names here (SalaryJSon, OthSrcExclRaceHorseJson, IncOSDTAAJson)
            /// repeat names from ScheduleCYLAJSon; inside this class they resolve to the nested
            /// types declared here, which carry IncBFLA rows instead of IncCYLA.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                public string BFLAEditFlag { get; set; }

                /// <summary>
                /// Omitted when null or empty, like the CYLA flag; whitespace is not treated as
                /// empty.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (String.IsNullOrEmpty(this.BFLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Not null-suppressed, and resolves to this schedule's own SalaryJSon, whose row
                /// has only the before and after amounts.
                /// </summary>
                public SalaryJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

                /// <summary>
                /// The capital-gain heads and TotalBFLossSetOff lack NullValueHandling, so with
                /// default settings a null value is written as an explicit null.
                /// </summary>
                public STCG20PerBFLAJSon STCG20Per { get; set; }

                /// <summary>
                /// The JSON key comes from the property name STCG30Per, not from the class name, so
                /// the spelling of STCG30PerBGLAJson does not reach the output.
                /// </summary>
                public STCG30PerBGLAJson STCG30Per { get; set; }

                public STCGAppRateBFLAJson STCGAppRate { get; set; }

                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }

                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                /// <summary>
                /// Binds to the nested OthSrcExclRaceHorseJson below, whose row type has no
                /// BFlossPrevYrUndSameHeadSetoff field.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long that is always written; it is not summed from the per-head results
                /// here.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// Salary has its own two-field row, so the key BFlossPrevYrUndSameHeadSetoff and
                /// the depreciation setoffs never appear under Salary.
                /// </summary>
                public class SalaryJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                public class HPBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class BusProfExclSpecProfBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpeculativeIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpecifiedIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class STCG20PerBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class STCG30PerBGLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class STCGAppRateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class STCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class LTCG12_5PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class LTCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class OthSrcExclRaceHorseJson
                {
                    public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }
                }

                /// <summary>
                /// Shared by OthSrcExclRaceHorse and IncOSDTAA in this schedule; all four amounts
                /// are always written, including zeros.
                /// </summary>
                public class OthSrcExclRaceHorseIncBFLAJson
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }

                    public long BFUnabsorbedDeprSetoff { get; set; }

                    public long BFAllUs35Cl4Setoff { get; set; }

                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }

                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class IncOSDTAAJson
                {
                    public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }
                }

                /// <summary>
                /// Totals across heads, set by the caller and not checked against the rows.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }

                    public long TotUnabsorbedDeprSetoff { get; set; }

                    public long TotAllUs35cl4Setoff { get; set; }
                }

                /// <summary>
                /// Row used by most heads in this schedule; only the previous-year same-head setoff
                /// is suppressed at zero, the other four amounts are always written.
                /// </summary>
                public class IncBFLAJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }

                    public long BFlossPrevYrUndSameHeadSetoff { get; set; }

                    /// <summary>
                    /// Returns false for 0, so a head with no same-head brought-forward setoff
                    /// omits that key.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        if (this.BFlossPrevYrUndSameHeadSetoff != 0L)
                            return true;
                        else
                            return false;
                    }

                    public long BFUnabsorbedDeprSetoff { get; set; }

                    public long BFAllUs35Cl4Setoff { get; set; }

                    /// <summary>
                    /// Not derived here from the income and setoffs above; callers must keep the
                    /// result consistent.
                    /// </summary>
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
            }

            public partial class ScheduleCFLJSon
            {
                /// <summary>
                /// One slot per year from the oldest carried-forward year down to the current
                /// assessment year, each dropped when null; Newtonsoft writes them in declaration
                /// order by default, so reordering these properties reorders the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }

                /// <summary>
                /// Filled like the older slots; a null value leaves no key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }

                /// <summary>
                /// The current-year slot, also omitted when null; like the others, its content is
                /// not validated here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
            }
        }
    }
}
