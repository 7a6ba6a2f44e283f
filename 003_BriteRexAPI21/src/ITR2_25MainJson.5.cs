/*
 * Holds plain data classes that Newtonsoft.Json writes to and reads from nested JSON objects. Each
 * property becomes a key equal to its C# name, so renaming a property changes the JSON, while
 * renaming a nested type does not. Reference-typed properties marked NullValueHandling.Ignore are
 * left out when null. Int64 properties are always written, and they stay 0 when their key is
 * absent on reading. Every figure, totals included, is an ordinary auto-property, so whatever code
 * fills these objects decides whether the totals agree with their parts. Several row types are
 * shared by sibling properties, so editing one type changes every key that uses it.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCYLAJson
            {
                /// <summary>
                /// This row and IncOSDTAA below both use IncCYLAHeadJson, so adding or removing a
                /// field in that type changes the JSON of both rows at once.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }


                /// <summary>
                /// Left out of the output when null. On reading, a JSON null here is skipped rather
                /// than assigned, so the property keeps whatever value it already had.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncCYLAHeadJson IncOSDTAA { get; set; }


                /// <summary>
                /// TotalCurYr, TotalLossSetOff and LossRemAftSetOff are separate objects, each
                /// holding two Int64 values. None of them is computed from the rows above: it is
                /// omitted while null, and written with zeros if it is created but not filled.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }


                /// <summary>
                /// The two set-off totals here are stored values. Nothing in these classes adds the
                /// per-row HPlossCurYrSetoff or OthSrcLossNoRaceHorseSetoff fields into them.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }


                /// <summary>
                /// Like the two totals before it, this object carries exactly two Int64 values, and
                /// both are written whenever the object itself is non-null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                /// <summary>
                /// Wrapper whose only job is to add one JSON level, so a row serializes as
                /// {"IncCYLA": {...}}. When IncCYLA is null the row still appears, but as an empty
                /// object {}.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }


                    /// <summary>
                    /// All four values are value types, so each is written even when zero, and a
                    /// missing key on reading leaves 0.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        /// <summary>
                        /// With default serializer settings, a JSON null cannot be converted to
                        /// Int64 and reading fails. This differs from the reference-typed
                        /// properties, which skip nulls.
                        /// </summary>
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 HPlossCurYrSetoff { get; set; }


                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }


                        /// <summary>
                        /// Stored as given rather than derived from the three values above it.
                        /// Nothing here checks that it agrees with them.
                        /// </summary>
                        public Int64 IncOfCurYrAfterSetOff { get; set; }

                    }
                }
                /// <summary>
                /// Uses the same outer key, IncCYLA, as IncCYLAHeadJson, but its inner type has
                /// three values and lacks HPlossCurYrSetoff. The two types cannot be swapped
                /// without changing the JSON.
                /// </summary>
                public class HPJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }


                    public class HPIncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }

                    }
                }
                /// <summary>
                /// Mirror of HPJson with the opposite field dropped: the inner type keeps
                /// HPlossCurYrSetoff and lacks OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {

                    /// <summary>
                    /// The key is IncCYLA here too, even though the nested C# type name differs,
                    /// because only the property name reaches the JSON.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }


                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }


                        public Int64 HPlossCurYrSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOff { get; set; }

                    }
                }
                /// <summary>
                /// Two stored Int64 totals with no attribute, so both are always written as numbers
                /// once this object exists.
                /// </summary>
                public class TotalCurYrJson
                {

                    public Int64 TotHPlossCurYr { get; set; }

                    public Int64 TotOthSrcLossNoRaceHorse { get; set; }

                }
                public class TotalLossSetOffJson
                {

                    public Int64 TotHPlossCurYrSetoff { get; set; }

                    public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }

                }

                /// <summary>
                /// Holds two balances that are set directly. No arithmetic in these classes ties
                /// them to TotalCurYr or TotalLossSetOff.
                /// </summary>
                public class LossRemAftSetOffJson
                {

                    public Int64 BalHPlossCurYrAftSetoff { get; set; }

                    public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }

                }

            }

            /// <summary>
            /// Each row uses one of two shapes. SalaryOthSrcIncBFLAHeadJson has two values and is
            /// used by Salary, OthSrcExclRaceHorse and IncOSDTAA. IncBFLAHeadJson adds
            /// BFlossPrevYrUndSameHeadSetoff and is used by every other row.
            /// </summary>
            public class ScheduleBFLAJson
            {
                /// <summary>
                /// Salary uses the two-value shape, so its JSON never contains
                /// BFlossPrevYrUndSameHeadSetoff.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }
                /// <summary>
                /// Uses the three-value shape, the same one as the STCG and LTCG rows below.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson HP { get; set; }
                /// <summary>
                /// The STCG and LTCG rows all share IncBFLAHeadJson, and each one that is null is
                /// dropped from the output on its own.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG15Per { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG20Per { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG10Per { get; set; }
                /// <summary>
                /// The JSON key keeps the underscore, LTCG12_5Per, because no PropertyName
                /// overrides the C# name.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG12_5Per { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG20Per { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }
                /// <summary>
                /// Switches back to the two-value shape, unlike OthSrcRaceHorse just below.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson IncOSDTAA { get; set; }
                /// <summary>
                /// A single stored figure. It is not summed from the rows'
                /// BFlossPrevYrUndSameHeadSetoff values by anything here.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// Unlike every row above, this is a bare Int64 at this level. It is always
                /// written, and it is 0 when the key is missing on reading.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }


                /// <summary>
                /// Its inner object has two values and no field for a set-off amount, so the before
                /// and after figures are the only numbers this shape can carry.
                /// </summary>
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }


                    public class SalaryOthSrcIncBFLAJson
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }


                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }

                    }
                }
                /// <summary>
                /// Same wrapper pattern as IncCYLAHeadJson: a null IncBFLA leaves the row as an
                /// empty object {}.
                /// </summary>
                public class IncBFLAHeadJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }


                    public class IncBFLAJson
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }


                        public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }


                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }

                    }
                }
                /// <summary>
                /// Wraps one number in its own object, so the JSON reads {"TotBFLossSetoff": n}
                /// rather than a bare value.
                /// </summary>
                public class TotalBFLossSetOffJson
                {

                    public Int64 TotBFLossSetoff { get; set; }

                }

            }

            /// <summary>
            /// LossCFFromPrev8thYearFromAY through LossCFFromPrev5thYearFromAY use the type without
            /// OthSrcLossRaceHorseCF. LossCFFromPrev4thYearFromAY through LossCFFromPrevYrToAY use
            /// the type with it. Moving a row between these groups changes its JSON fields.
            /// </summary>
            public class ScheduleCFLJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev8thYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev7thYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev6thYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev5thYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev4thYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev3rdYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrev2ndYearFromAY { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossCarryFwdLossDetailJson LossCFFromPrevYrToAY { get; set; }
                /// <summary>
                /// The four summary rows share LossSummaryDetailMainJson. A field added there
                /// appears under TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss and
                /// TotalLossCFSummary alike.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalOfBFLossesEarlierYrs { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson AdjTotBFLossInBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson CurrentAYloss { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LossSummaryDetailMainJson TotalLossCFSummary { get; set; }


                /// <summary>
                /// Differs from LossCarryFwdLossDetailJson only by lacking OthSrcLossRaceHorseCF.
                /// The two wrappers are separate types, so one cannot be assigned where the other
                /// is expected.
                /// </summary>
                public class LossCarryFwdWithoutLossDetailJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CarryFwdWithoutLossDetailJson CarryFwdLossDetail { get; set; }


                    public class CarryFwdWithoutLossDetailJson
                    {
                        /// <summary>
                        /// A plain string with no attribute, so a null date is written as an
                        /// explicit JSON null rather than omitted. No format is checked when
                        /// reading.
                        /// </summary>
                        public string DateOfFiling { get; set; }


                        public Int64 TotalSTCGPTILossCF { get; set; }


                        public Int64 TotalLTCGPTILossCF { get; set; }


                        public Int64 TotalHPPTILossCF { get; set; }

                    }
                }
                public class LossCarryFwdLossDetailJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }


                    public class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// Same handling as the date in the other carry-forward type: written as
                        /// null when unset and read back as any text.
                        /// </summary>
                        public string DateOfFiling { get; set; }


                        public Int64 TotalSTCGPTILossCF { get; set; }


                        public Int64 TotalLTCGPTILossCF { get; set; }


                        public Int64 TotalHPPTILossCF { get; set; }


                        /// <summary>
                        /// The only field this row has beyond LossCarryFwdWithoutLossDetailJson.
                        /// Like the others, it is written as 0 when unset.
                        /// </summary>
                        public Int64 OthSrcLossRaceHorseCF { get; set; }

                    }
                }
                public class LossSummaryDetailMainJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }


                    /// <summary>
                    /// Holds the same Int64 values as CarryFwdLossDetailJson without DateOfFiling,
                    /// declared in a different order. The names match, so keys line up with the
                    /// per-year rows.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public Int64 TotalHPPTILossCF { get; set; }


                        public Int64 TotalSTCGPTILossCF { get; set; }


                        public Int64 TotalLTCGPTILossCF { get; set; }


                        public Int64 OthSrcLossRaceHorseCF { get; set; }

                    }
                }

            }

            /// <summary>
            /// Holds two parallel sets of section amounts. UsrDeductUndChapVIA carries the numbers
            /// along with supporting strings such as PRANNum, user types and acknowledgement
            /// numbers. DeductUndChapVIA carries the same numeric property names with no strings.
            /// </summary>
            public class ScheduleVIAJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }


                public class UsrDeductUndChapVIAJson
                {
                    public Int64 Section80C { get; set; }

                    public Int64 Section80CCC { get; set; }

                    /// <summary>
                    /// Every string in this class carries Ignore, so unset strings vanish from the
                    /// output. The Int64 amounts beside them are always written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string PRANNum { get; set; }

                    public Int64 Section80CCDEmployeeOrSE { get; set; }

                    public Int64 Section80CCD1B { get; set; }

                    public Int64 Section80CCDEmployer { get; set; }

                    public Int64 Section80D { get; set; }


                    /// <summary>
                    /// Kept as free text, and nothing here limits it to a fixed set of values.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }

                    public Int64 Section80DD { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }

                    public Int64 Section80DDB { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string NameOfSpecDisease80DDB { get; set; }

                    public Int64 Section80E { get; set; }

                    public Int64 Section80EE { get; set; }

                    public Int64 Section80EEA { get; set; }

                    public Int64 Section80EEB { get; set; }

                    public Int64 Section80G { get; set; }

                    public Int64 Section80GG { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Form10BAAckNum { get; set; }

                    public Int64 Section80GGA { get; set; }

                    public Int64 Section80GGC { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }

                    public Int64 Section80U { get; set; }

                    public Int64 Section80RRB { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Form10CCEAckNum { get; set; }

                    public Int64 Section80QQB { get; set; }


                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Form10CCDAckNum { get; set; }

                    public Int64 Section80TTA { get; set; }

                    public Int64 Section80TTB { get; set; }


                    public Int64 AnyOthSec80CCH { get; set; }

                    /// <summary>
                    /// Stored alongside the individual sections, not summed from them. For example,
                    /// setting only Section80C to 150000 leaves this at 0 until it is set itself.
                    /// </summary>
                    public Int64 TotalChapVIADeductions { get; set; }

                }
                /// <summary>
                /// Has the same 23 Int64 names as UsrDeductUndChapVIAJson, without the strings.
                /// Values can be matched by name between the two classes, but nothing here copies
                /// them across.
                /// </summary>
                public class DeductUndChapVIAJson
                {
                    public Int64 Section80C { get; set; }
                    public Int64 Section80CCC { get; set; }
                    public Int64 Section80CCDEmployeeOrSE { get; set; }
                    public Int64 Section80CCD1B { get; set; }
                    public Int64 Section80CCDEmployer { get; set; }
                    public Int64 Section80D { get; set; }
                    public Int64 Section80DD { get; set; }
                    public Int64 Section80DDB { get; set; }
                    public Int64 Section80E { get; set; }
                    public Int64 Section80EE { get; set; }
                    public Int64 Section80EEA { get; set; }
                    public Int64 Section80EEB { get; set; }
                    public Int64 Section80G { get; set; }
                    public Int64 Section80GG { get; set; }
                    public Int64 Section80GGA { get; set; }
                    public Int64 Section80GGC { get; set; }
                    public Int64 Section80U { get; set; }
                    public Int64 Section80RRB { get; set; }
                    public Int64 Section80QQB { get; set; }
                    public Int64 Section80TTA { get; set; }
                    public Int64 Section80TTB { get; set; }
                    public Int64 AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// Also a stored figure, independent of the total in UsrDeductUndChapVIAJson.
                    /// </summary>
                    public Int64 TotalChapVIADeductions { get; set; }

                }

            }

            public class Schedule80DJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }


                public class Sec80DSelfFamSrCtznHealthJson
                {

                    /// <summary>
                    /// Has no Ignore attribute, so an unset flag is written as null. As a string,
                    /// any text round-trips unchanged.
                    /// </summary>
                    public string SeniorCitizenFlag { get; set; }


                    public Int64 SelfAndFamily { get; set; }


                    public Int64 HealthInsPremSlfFam { get; set; }

                    /// <summary>
                    /// Detail blocks are optional and omitted when null. The Int64 amounts around
                    /// them are always written, so a reader sees zeros rather than missing keys for
                    /// unused categories.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }


                    public Int64 PrevHlthChckUpSlfFam { get; set; }


                    public Int64 SelfAndFamilySeniorCitizen { get; set; }


                    public Int64 HlthInsPremSlfFamSrCtzn { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }


                    public Int64 PrevHlthChckUpSlfFamSrCtzn { get; set; }


                    public Int64 MedicalExpSlfFamSrCtzn { get; set; }


                    /// <summary>
                    /// Treated the same way as SeniorCitizenFlag: written as null when unset, with
                    /// no check on its text.
                    /// </summary>
                    public string ParentsSeniorCitizenFlag { get; set; }


                    public Int64 Parents { get; set; }


                    public Int64 HlthInsPremParents { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }


                    public Int64 PrevHlthChckUpParents { get; set; }


                    public Int64 ParentsSeniorCitizen { get; set; }


                    public Int64 HlthInsPremParentsSrCtzn { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }


                    public Int64 PrevHlthChckUpParentsSrCtzn { get; set; }


                    public Int64 MedicalExpParentsSrCtzn { get; set; }


                    /// <summary>
                    /// Stored directly. No rule here derives it from the premium, check-up or
                    /// expense amounts above.
                    /// </summary>
                    public Int64 EligibleAmountOfDedn { get; set; }


                    /// <summary>
                    /// The four detail classes have identical members but are distinct types. One
                    /// cannot be assigned to another's property, even though their JSON looks the
                    /// same.
                    /// </summary>
                    public class Sec80DSelfFamHIDtlsJson
                    {
                        /// <summary>
                        /// No Ignore here, so inside a present detail block a null list is written
                        /// as null, while an empty list is written as [].
                        /// </summary>
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                        /// <summary>
                        /// Stored, not summed from HealthInsAmt. Two entries of 10000 and 15000
                        /// still leave this at 0 unless it is set; nothing here adds them up.
                        /// </summary>
                        public Int64 TotalPayments { get; set; }

                    }
                    public class Sec80DSelfFamSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                        public Int64 TotalPayments { get; set; }

                    }
                    public class Sec80DParentsHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                        public Int64 TotalPayments { get; set; }
                    }

                    public class Sec80DParentsSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                        public Int64 TotalPayments { get; set; }
                    }

                    /// <summary>
                    /// One entry in each insurer list. InsurerName and PolicyNo have no attribute,
                    /// so nulls are written explicitly.
                    /// </summary>
                    public class Sch80DInsDtlsJson
                    {
                        public string InsurerName { get; set; }

                        public string PolicyNo { get; set; }

                        public Int64 HealthInsAmt { get; set; }
                    }
                }
            }

            public partial class Schedule80GJson
            {
                /// <summary>
                /// Each donation category is optional and dropped when null. The four totals below
                /// are Int64 and always present.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }


                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                /// <summary>
                /// The cash, other-mode, overall and eligible totals are independent stored values.
                /// Cash of 2000 and other-mode of 3000 do not make TotalDonationsUs80G 5000 unless
                /// a caller sets it.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }


                public Int64 TotalDonationsUs80GOtherMode { get; set; }


                public Int64 TotalDonationsUs80G { get; set; }


                public Int64 TotalEligibleDonationsUs80G { get; set; }


                /// <summary>
                /// Holds donee entries plus four totals. Don50PercentNoApprReqdJson below has the
                /// same list type but declares only two totals here.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// Ignore applies only to the list reference: a null list is omitted, and an
                    /// empty one is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }


                    public Int64 TotDon100PercentCash { get; set; }


                    public Int64 TotDon100PercentOtherMode { get; set; }


                    public Int64 TotDon100Percent { get; set; }


                    /// <summary>
                    /// Kept separate from TotDon100Percent and set on its own. Nothing here relates
                    /// the eligible amount to the total donated.
                    /// </summary>
                    public Int64 TotEligibleDon100Percent { get; set; }

                }
                public partial class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// Same list handling as in Don100PercentJson: omitted when null, written as []
                    /// when empty.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }


                    /// <summary>
                    /// This cash total and the other-mode total below are stored values, not sums
                    /// over the DoneeWithPan entries.
                    /// </summary>
                    public Int64 TotDon50PercentNoApprReqdCash { get; set; }


                    public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }

                }
            }  

        }
    }
}
