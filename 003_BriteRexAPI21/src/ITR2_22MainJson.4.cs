/*
 * Declares nested data classes that Newtonsoft.Json maps to and from the JSON layout of several
 * return schedules: other-source income detail, current-year and brought-forward loss set-off,
 * carried-forward losses, Chapter VIA deductions, 80D and 80G. The classes only store values and
 * compute nothing, so a caller fills an object graph under the outer partial classes and passes it
 * to the serializer, or reads one back. Two mechanisms decide what gets written. Reference-typed
 * properties marked NullValueHandling.Ignore are dropped when null, and ShouldSerializeX methods,
 * which Json.NET finds by naming convention, drop chosen scalar fields when they are empty or
 * zero. Other numeric fields are written even at their default of 0, unless the serializer
 * settings say otherwise.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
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
                        /// Wraps the list of treaty rows. Because of the Ignore setting, a null
                        /// list is left out of the output, but an empty list is still written as
                        /// [].
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            /// <summary>
                            /// One treaty row. Amounts are long and can hold only whole numbers,
                            /// while the three rates are double so that values such as 12.5 survive
                            /// a round trip.
                            /// </summary>
                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; }
                                public string NatureOfIncome { get; set; }
                                public string CountryName { get; set; }
                                public string CountryCodeExcludingIndia { get; set; }
                                public string DTAAarticle { get; set; }
                                /// <summary>
                                /// Rate stored as a plain number such as 10 or 12.5. Nothing here
                                /// ties it to RateAsPerITAct or ApplicableRate.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }
                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Json.NET calls this before writing TaxRescertifiedFlag. Both
                                /// null and "" return false, so the key is left out, while any
                                /// other text such as "Y" is written. This is the same as return
                                /// !string.IsNullOrEmpty(TaxRescertifiedFlag).
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!string.IsNullOrEmpty(TaxRescertifiedFlag)) return true; else return false;
                                }
                                /// <summary>
                                /// Has no ShouldSerialize method and no Ignore attribute, so under
                                /// default settings a null value is written as null instead of
                                /// being left out.
                                /// </summary>
                                public string ItemNoincl { get; set; }
                                public double RateAsPerITAct { get; set; }
                                /// <summary>
                                /// Stored as given. No code here picks it from RateAsPerTreaty or
                                /// RateAsPerITAct.
                                /// </summary>
                                public double ApplicableRate { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Has no attributes or conditional methods, so all six amounts are always
                    /// written, including zeros.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        /// <summary>
                        /// Not derived from the other five fields. The caller must set it,
                        /// otherwise it serializes as 0 whatever the parts hold.
                        /// </summary>
                        public long TotDeductions { get; set; }
                    }
                }

                /// <summary>
                /// Income block with its own rules for leaving out zero values, described on the
                /// two ShouldSerialize methods below.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Leaves the key out only when the value is exactly 0. Negative values pass
                    /// the != 0 test and are written, for example -500 appears in the JSON.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0) return true; else return false;
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same zero test as above. 0 is left out, and any non-zero value, positive or
                    /// negative, is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Always written, even as 0. It is stored as set and not computed from
                    /// Receipts or the deductions.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }
            }

            /// <summary>
            /// Current-year set-off schedule. Each income head is a property whose class decides
            /// which set-off columns exist. Most heads share IncCYLAHeadJson, HP uses a class
            /// without the HP-loss column, and OthSrcExclRaceHorse uses a class without the
            /// other-source-loss column.
            /// </summary>
            public class ScheduleCYLAJson
            {
                /// <summary>
                /// Shape shared by Salary, the capital-gain heads and OthSrcRaceHorse. It carries
                /// both set-off columns.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    /// <summary>
                    /// If the head object exists but IncCYLA is null, the head serializes as an
                    /// empty object {} instead of being left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        /// <summary>
                        /// Stored as given. The class does not check it against the head income or
                        /// the two set-off columns.
                        /// </summary>
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                }
                /// <summary>
                /// Same wrapper layout as IncCYLAHeadJson, with the same empty-object behaviour
                /// when IncCYLA is null. Its inner class has no HPlossCurYrSetoff member.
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
                /// Mirror of HPJson for the other-source head. Its inner class has
                /// HPlossCurYrSetoff but no OthSrcLossNoRaceHorseSetoff.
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
                /// Total losses of the current year for the two loss kinds tracked here. Both
                /// values are always written.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Totals of the set-off amounts. Nothing here sums the per-head columns into these
                /// fields.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                /// <summary>
                /// Remaining loss after set-off, as set by the caller. It is written even when
                /// zero.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

                /// <summary>
                /// Each head below is left out of the JSON entirely when its property is null, so
                /// only the heads the caller fills appear.
                /// </summary>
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
                /// <summary>
                /// Uses the general head class, so unlike OthSrcExclRaceHorse it carries both
                /// set-off columns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }
            }

            /// <summary>
            /// Brought-forward set-off schedule, laid out like the current-year one. Most heads use
            /// the three-column IncBFLAHeadJson. Salary and OthSrcExclRaceHorse use a two-column
            /// class without BFlossPrevYrUndSameHeadSetoff.
            /// </summary>
            public class ScheduleBFLAJson
            {
                public class IncBFLAHeadJson
                {
                    /// <summary>
                    /// A non-null head with a null IncBFLA serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }
                    public class IncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                /// <summary>
                /// Two-column variant. Income carried in from the current-year set-off and income
                /// after brought-forward set-off, with no set-off amount between them.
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
                /// Single total of brought-forward losses set off. It is not computed from the head
                /// rows.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                }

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
                /// Has no Ignore attribute and is a value type, so it is always written, as 0 if
                /// unset.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

            }

            /// <summary>
            /// Carried-forward loss schedule with eight year slots. The four oldest slots use
            /// LossCarryFwdWithoutLossDetailJson and the four newest use
            /// LossCarryFwdLossDetailJson. Both classes name their property CarryFwdLossDetail, so
            /// every slot writes the same JSON key.
            /// </summary>
            public class ScheduleCFLJson
            {
                /// <summary>
                /// Year slot whose detail can leave out the STCG and LTCG totals when zero. The HP
                /// total is always written, and there is no race-horse field.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// Plain string. No date format is enforced, and a null value is written as
                        /// null under default settings.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        /// <summary>
                        /// Leaves the key out when the value is 0. A value of -1 or 1 is written.
                        /// </summary>
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            if (TotalSTCGPTILossCF != 0) return true; else return false;
                        }
                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            if (TotalLTCGPTILossCF != 0) return true; else return false;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so in this class 0 is still written,
                        /// unlike in CarryFwdLossDetailJson.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// Year slot whose detail has four totals, each left out when zero.
                /// </summary>
                public class LossCarryFwdLossDetailJson
                {
                    /// <summary>
                    /// With all four fields at 0, this object serializes with only DateOfFiling in
                    /// it.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalSTCGPTILossCF()
                        {
                            if (TotalSTCGPTILossCF != 0) return true; else return false;
                        }
                        public long TotalLTCGPTILossCF { get; set; }
                        public bool ShouldSerializeTotalLTCGPTILossCF()
                        {
                            if (TotalLTCGPTILossCF != 0) return true; else return false;
                        }
                        public long TotalHPPTILossCF { get; set; }
                        public bool ShouldSerializeTotalHPPTILossCF()
                        {
                            if (TotalHPPTILossCF != 0) return true; else return false;
                        }
                        /// <summary>
                        /// Only this detail class has a race-horse field. The older-year slots
                        /// cannot carry it.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }
                        public bool ShouldSerializeOthSrcLossRaceHorseCF()
                        {
                            if (OthSrcLossRaceHorseCF != 0) return true; else return false;
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// Summary row shared by four properties. Its four totals have no conditions, so
                /// zeros are written.
                /// </summary>
                public class LossSummaryDetailMainJson
                {
                    public class LossSummaryDetailJson
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }

                    /// <summary>
                    /// A non-null summary with a null LossSummaryDetail serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }
                }


                /// <summary>
                /// The eight year properties run from oldest to most recent. Any slot left null is
                /// left out of the output.
                /// </summary>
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
                /// These four summary properties share one type. They hold whatever the caller
                /// sets, and nothing here adds up the year slots.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }

            }


            /// <summary>
            /// Chapter VIA deductions in two parallel blocks with the same section amounts. The Usr
            /// block also holds three type strings.
            /// </summary>
            public class ScheduleVIAJson
            {
                /// <summary>
                /// Only this block holds the DD, DDB and U type strings. Each is left out when
                /// null.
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
                    /// Only the string is left out when null. The matching Section80DD amount is a
                    /// long and is always written.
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
                    /// <summary>
                    /// Stored as given. It is not summed from the section fields above.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Has the same amount fields as the Usr block but no type strings. The two blocks
                /// are not copied or kept in step here.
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
                    public long TotalChapVIADeductions { get; set; }
                }



                /// <summary>
                /// Either block can be left null, which leaves it out of the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }

            /// <summary>
            /// Section 80D block with a single detail property, left out when null.
            /// </summary>
            public class Schedule80DJson
            {
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// String flags here have no Ignore attribute or ShouldSerialize method. Under
                    /// default settings a null flag is written as null, unlike the type strings in
                    /// the Chapter VIA block.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Stored as set and not derived from the premium, check-up or medical-expense
                    /// fields.
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }

                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }

            }

            public partial class Schedule80GJson
            {
                #region "80G Donation"
                public partial class Don100PercentJson
                {
                    /// <summary>
                    /// A null donee list is left out, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// Cash and other-mode totals are separate fields. Neither is computed from the
                    /// donee list.
                    /// </summary>
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                }
                #endregion
                /// <summary>
                /// Each of the four donation categories is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                /// <summary>
                /// The four 80G totals below have no conditions and are written even when zero.
                /// TotalDonationsUs80G is not computed from the cash and other-mode totals.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }

        }
    }
}
