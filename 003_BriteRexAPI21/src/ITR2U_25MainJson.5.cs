/*
 * Defines the nested data classes that Newtonsoft.Json maps to and from JSON objects for several
 * schedules of an ITR2U_25MainJson.ITRJson return. Each property name becomes the JSON key, so
 * renaming a property changes the wire format. Amounts are whole-number longs, rates are doubles,
 * and flags, dates and acknowledgement numbers are strings. Nested objects and some strings carry
 * NullValueHandling.Ignore, so a null value drops its key on output. A few ShouldSerialize methods
 * also drop zero amounts or empty strings. No method computes totals or balances, so every derived
 * figure must be filled in by the caller before serialization.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleOSJson
            {
                public partial class IncOthThanOwnRaceHorseJson
                {
                    public partial class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// Holds the list of per-income rows for this schedule. A null list drops
                        /// the NRIDTAADtlsSchOS key on output. An empty list is not null, so it is
                        /// still written as [].
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            /// <summary>
                            /// Schedule NRI Incomes & Tax Paid Details
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                            /// <summary>
                            /// One element of NRIDTAADtlsSchOS, written as one JSON object in the
                            /// array. Apart from TaxRescertifiedFlag, every member has no attribute
                            /// or ShouldSerialize method, so it is written even when 0 or null
                            /// under default serializer settings.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// Stored as a long, so the amount carries no fractional part,
                                /// unlike the three double rate fields of the same row.
                                /// </summary>
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                /// <summary>
                                /// CountryName and CountryCodeExcludingIndia are separate free
                                /// strings with no cross-check here, so the two can disagree
                                /// without any error.
                                /// </summary>
                                public string CountryName { get; set; }
                                public string CountryCodeExcludingIndia { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// A double, so treaty rates with a fraction (for example 12.5)
                                /// survive the round trip. The value is not compared with
                                /// RateAsPerITAct or ApplicableRate anywhere in this class.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Newtonsoft calls this by naming convention (ShouldSerialize plus
                                /// the property name) before writing TaxRescertifiedFlag. It
                                /// returns true only for a non-null, non-empty string. So null and
                                /// "" both drop the key, while " " is still written.
                                /// Deserialization is unaffected.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return true;
                                    else
                                        return false;
                                }
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                /// <summary>
                                /// Nothing here derives ApplicableRate from RateAsPerTreaty or
                                /// RateAsPerITAct. All three are set independently, so a caller
                                /// that changes one rate must update ApplicableRate itself.
                                /// </summary>
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Five deduction amounts plus TotDeductions, all plain longs written even when
                    /// 0. TotDeductions is its own stored property: setting Expenses or
                    /// Depreciation does not change it.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }
                        /// <summary>
                        /// UsrIntExp57 and IntExp57 are two distinct stored values with no link
                        /// between them in this class.
                        /// </summary>
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        public long TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always part of the output,
                /// while the two section amounts below appear only when non-zero.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }

                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Returning false for 0 drops the AmtNotDeductibleUs58 key. Any non-zero
                    /// value, including a negative one such as -5, is written. When the key is
                    /// absent on input, the long stays 0, so a zero value round-trips unchanged.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        return false;
                    }

                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same rule as ShouldSerializeAmtNotDeductibleUs58: ProfitChargTaxUs59 = 0 is
                    /// omitted, and 1200 or -1200 is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        return false;
                    }

                    /// <summary>
                    /// Not calculated from Receipts and the deductions here; the caller supplies
                    /// the balance.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }

                }
            }

            /// <summary>
            /// Each income head is a separate optional object, and a null head is left out
            /// entirely. Three wrapper shapes are used. IncCYLAHeadJson has both set-off columns.
            /// HPJson has no HP set-off column. OthSrcExclRaceHorseJson has no other-sources
            /// set-off column. The last three properties hold the schedule totals.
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
                public IncCYLAHeadJson STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG12_5Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson IncOSDTAA { get; set; }

                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff are independent objects. None
                /// is summed from the head objects above, so the caller must keep them consistent
                /// with the per-head set-off figures.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
                /// <summary>
                /// Adds one level of nesting, so the Salary head is written as "Salary":
                /// {"IncCYLA": {...}}. A non-null wrapper whose IncCYLA is null is written as
                /// "Salary": {}, not omitted.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// The four amounts are plain stored values. For example, with 500000 under
                        /// the head and 20000 and 5000 set off, IncOfCurYrAfterSetOff is not
                        /// computed as 475000 here; the caller sets it.
                        /// </summary>
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Has no HPlossCurYrSetoff member, so the HP head never emits that key. Under
                /// Newtonsoft's default settings, such a key in incoming JSON is silently ignored
                /// rather than rejected.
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
                /// Mirror of HPJson for the other-sources head: it has no
                /// OthSrcLossNoRaceHorseSetoff member, so that key is neither written nor kept on
                /// read.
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
                /// Totals of current-year losses by kind. They are not filled from the head objects
                /// here.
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
                /// <summary>
                /// Balances left after set-off. Nothing here subtracts TotalLossSetOff from
                /// TotalCurYr, so each field must be set directly.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }

            /// <summary>
            /// Same per-head layout as ScheduleCYLAJson, but nested under an IncBFLA key. Salary,
            /// OthSrcExclRaceHorse and IncOSDTAA use the shorter SalaryOthSrcIncBFLAHeadJson, which
            /// has no brought-forward set-off column. All other heads use IncBFLAHeadJson.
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
                public IncBFLAHeadJson STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG12_5Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long with no attribute, so it is written even when 0 under default
                /// settings. It is not summed from the per-head IncOfCurYrAfterSetOffBFLosses
                /// values.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }
                /// <summary>
                /// Wrapper for heads that take only the carried-in figure and the result. It
                /// produces "Salary": {"IncBFLA": {"IncOfCurYrUndHeadFromCYLA": ...,
                /// "IncOfCurYrAfterSetOffBFLosses": ...}}.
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
                /// <summary>
                /// Wrapper for heads that can absorb brought-forward losses, so it has the extra
                /// BFlossPrevYrUndSameHeadSetoff column.
                /// </summary>
                public class IncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                    public class IncBFLAJson
                    {
                        /// <summary>
                        /// Taken from the CYLA stage by the caller. Nothing here reads
                        /// ScheduleCYLAJson to fill it in.
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                /// <summary>
                /// Holds one grand total. It is not computed from the per-head
                /// BFlossPrevYrUndSameHeadSetoff values.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                }
            }

            /// <summary>
            /// Eight carry-forward year slots plus four summary rows, each an optional object
            /// dropped when null. The four oldest slots use the type without OthSrcLossRaceHorseCF,
            /// and the four newest use the type that has it. All four summary rows share
            /// LossSummaryDetailMainJson.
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
                /// Both year wrapper types name their inner property CarryFwdLossDetail. So every
                /// year slot writes the same "CarryFwdLossDetail" key, and the two JSON shapes
                /// differ only by the extra race-horse field.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    /// <summary>
                    /// LosscarryfwdWithoutLossDetail without any loss details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// Passed through as an unparsed string, so no date format is checked here.
                        /// It has no Ignore attribute, so a null is written as null under default
                        /// settings.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                    }
                }
                /// <summary>
                /// Used for the four most recent year slots.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    /// <summary>
                    /// LosscarryfwdLossDetail with  loss details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        /// <summary>
                        /// The field that the older-year type lacks. Under default settings, a
                        /// value sent for an older slot is dropped on read.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
                /// <summary>
                /// Adds a LossSummaryDetail nesting level, giving for example "CurrentAYloss":
                /// {"LossSummaryDetail": {...}}. It holds the same four loss kinds as the newer
                /// year rows, but without DateOfFiling.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    public class LossSummaryDetailJson
                    {
                        /// <summary>
                        /// None of these totals is summed from the year slots above. The caller
                        /// fills in each summary row directly.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }

                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }
            }

            /// <summary>
            /// Two parallel deduction sets, each optional and dropped when null.
            /// UsrDeductUndChapVIA also carries the string details that go with some sections.
            /// DeductUndChapVIA has only the amounts. Nothing here copies or caps values from one
            /// set to the other.
            /// </summary>
            public class ScheduleVIAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// The long amounts are always written, including 0. Every string member carries
                /// NullValueHandling.Ignore, so unused details such as PRANNum or an
                /// acknowledgement number disappear when null. An empty string is not null, so it
                /// is still written as "".
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    /// <summary>
                    /// Placed next to the Section80CCD amounts. A null PRANNum is omitted, but the
                    /// amounts beside it are written either way.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PRANNum { get; set; }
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
                    
                    /// <summary>
                    /// Paired with Section80DDB only by position. No check ties a non-zero
                    /// Section80DDB to a non-null name.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string NameOfSpecDisease80DDB { get; set; }
                    public long Section80E { get; set; }

                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }

                    public long Section80GG { get; set; }
                    /// <summary>
                    /// Form10BAAckNum, Form10CCEAckNum and Form10CCDAckNum follow the same
                    /// null-drops-the-key rule as the other strings here.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10BAAckNum { get; set; }
                    public long Section80GGA { get; set; }

                    public long Section80GGC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    
                    public long Section80U { get; set; }

                    public long Section80RRB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { get; set; }

                    public long Section80QQB { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { get; set; }
                    public long Section80TTA { get; set; }

                    public long Section80TTB { get; set; }

                    public long AnyOthSec80CCH { get; set; }

                    /// <summary>
                    /// Not summed from the section amounts. For example, with Section80C = 150000
                    /// and Section80D = 25000 and everything else 0, the property still holds
                    /// whatever the caller set, not 175000.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                }

                /// <summary>
                /// Has the same long section members as UsrDeductUndChapVIAJson but none of its
                /// strings. Every member here is a plain long, written even when 0 under default
                /// settings.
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

                    /// <summary>
                    /// Stored independently of the section amounts, like the total in
                    /// UsrDeductUndChapVIAJson.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                }
            }

            public partial class Schedule80DJson
            {
                /// <summary>
                /// Dropped from the output when null. When present, its amounts are written even if
                /// 0, while its two detail objects are dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public partial class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// A plain string with no Ignore attribute, so a null flag is written as null
                    /// under default settings, unlike the nested detail objects below.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }

                    /// <summary>
                    /// SelfAndFamily, HealthInsPremSlfFam and PrevHlthChckUpSlfFam are independent
                    /// longs. No sum or limit is applied between them here.
                    /// </summary>
                    public long SelfAndFamily { get; set; }

                    public long HealthInsPremSlfFam { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }

                    public long PrevHlthChckUpSlfFam { get; set; }

                    /// <summary>
                    /// The senior-citizen amounts sit alongside the non-senior ones in the same
                    /// object. Nothing here clears one group based on SeniorCitizenFlag.
                    /// </summary>
                    public long SelfAndFamilySeniorCitizen { get; set; }

                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }

                }
            }
        }
    }
}
