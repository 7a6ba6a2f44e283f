/*
 * Nested data classes that Newtonsoft.Json maps to and from the nested objects of a return
 * document: each property name becomes a JSON key and each nested class becomes a JSON object. No
 * code here computes anything. Callers fill the Int64 amounts and the serializer writes them as
 * given, so totals and balances agree only if the caller makes them agree. Two hooks shape the
 * output: the ShouldSerialize methods drop empty edit flags, and the NullValueHandling.Ignore
 * attributes in ScheduleCFLJson drop unset year objects. ScheduleCYLAJson and ScheduleBFLAJson
 * reuse a few row classes across many heads, so changing one row class changes the JSON of every
 * head that uses it.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// Wraps a single DateRange object. The four classes after it have exactly the
                    /// same shape, so all five serialize to identical JSON and only the C# type
                    /// differs.
                    /// </summary>
                    public class DividendIncUs115A1aiJson
                    {
                        /// <summary>
                        /// There is no NullValueHandling attribute here, so under default
                        /// serializer settings a null DateRange is written as "DateRange": null
                        /// rather than left out.
                        /// </summary>
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    /// <summary>
                    /// Same single-property shape as DividendIncUs115A1aiJson.
                    /// </summary>
                    public class DividendIncUs115A1aAJson
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }

                    /// <summary>
                    /// The odd casing of the type name never reaches the output; only property
                    /// names become JSON keys.
                    /// </summary>
                    public class DividendIncUs115ACJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }
                    /// <summary>
                    /// Same single DateRange shape as the classes above.
                    /// </summary>
                    public class DividendIncUs115AD1iDivJSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Same single DateRange shape as the classes above.
                    /// </summary>
                    public class DividendIncUs115AD1IBdSon
                    {
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }

                }


                /// <summary>
                /// Each head property holds a small wrapper whose only member is IncCYLA. Three row
                /// classes serve those wrappers, and each lacks one set-off column. The schedule
                /// ends with three summary objects.
                /// </summary>
                public class ScheduleCYLAJson
                {
                    /// <summary>
                    /// Its JSON presence is controlled by the method below rather than by a
                    /// null-handling attribute.
                    /// </summary>
                    public string CYLAEditFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the exact
                    /// property name before writing that property, and skips the key when it
                    /// returns false. A null or "" flag is therefore left out entirely. A single
                    /// space is still written, because IsNullOrEmpty does not trim. Renaming the
                    /// property without renaming this method silently turns the check off. Reading
                    /// JSON is unaffected.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag()
                    {
                        if (String.IsNullOrEmpty(CYLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Uses IncCYLAHPJson, the row that has no HPlossCurYrSetoff column.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    /// <summary>
                    /// BusProfExclSpecProf, SpeculationIncome and SpecifiedBusIncome all share
                    /// IncCYLABusJson, which has no BusLossSetoff column.
                    /// </summary>
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    /// <summary>
                    /// The seven STCG and LTCG heads all use the full IncCYLAJson row with all
                    /// three set-off columns.
                    /// </summary>
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The JSON key is OthSrcExclRaceHorseLottery, which differs from the matching
                    /// key OthSrcExclRaceHorse in ScheduleBFLAJson. It uses IncCYLAOSJson, which
                    /// has no OthSrcLossNoRaceHorseSetoff column.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    /// <summary>
                    /// Unlike the head above, this uses the full IncCYLAJson row.
                    /// </summary>
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// The three summary objects are independent of the rows; nothing here sums the
                    /// row columns into them.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                    /// <summary>
                    /// The wrapper types exist only to nest the row under the IncCYLA key, giving
                    /// JSON such as "HP": {"IncCYLA": {...}}.
                    /// </summary>
                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }

                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }

                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }

                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }

                    public class STCG15PerJson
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
                        public IncCYLAOSJson IncCYLA { get; set; }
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
                    /// Int64 members default to 0 and have no ShouldSerialize or null handling, so
                    /// unset totals are written as 0 rather than omitted.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public Int64 TotHPlossCurYr { get; set; }
                        public Int64 TotBusLoss { get; set; }
                        public Int64 TotOthSrcLossNoRaceHorse { get; set; }

                    }


                    /// <summary>
                    /// Compared with IncCYLAJson, this row lacks HPlossCurYrSetoff. JSON for HP
                    /// therefore never carries that key, even if the input had one.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 BusLossSetoff { get; set; }
                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                        /// <summary>
                        /// Nothing here derives this from the columns above; it holds whatever the
                        /// caller stores.
                        /// </summary>
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// This is the full row with all three set-off columns. It is shared by nine
                    /// wrapper classes: the seven STCG and LTCG heads, ProfitFrmRaceHorse and
                    /// IncOSDTAA. Adding or removing a member here changes the JSON of all nine.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 HPlossCurYrSetoff { get; set; }
                        public Int64 BusLossSetoff { get; set; }
                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Lacks OthSrcLossNoRaceHorseSetoff. Only OthSrcExclRaceHorseJson uses this
                    /// row.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 HPlossCurYrSetoff { get; set; }
                        public Int64 BusLossSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Lacks BusLossSetoff. It is used by the three business heads, so any change
                    /// here reaches all three.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }
                        public Int64 HPlossCurYrSetoff { get; set; }
                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Holds caller-supplied totals per loss kind; it is not computed from the
                    /// rows.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public Int64 TotHPlossCurYrSetoff { get; set; }
                        public Int64 TotBusLossSetoff { get; set; }
                        public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    /// <summary>
                    /// These balances are stored values, not derived from TotalCurYr and
                    /// TotalLossSetOff here.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public Int64 BalHPlossCurYrAftSetoff { get; set; }
                        public Int64 BalBusLossAftSetoff { get; set; }
                        public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }

                /// <summary>
                /// Mirrors ScheduleCYLAJson, with wrappers whose single member is IncBFLA. Most
                /// heads use IncBFLAJSon, and two use the shorter IncBFLAWithPreJSon.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    /// <summary>
                    /// Kept out of the output when empty, through the method below.
                    /// </summary>
                    public string BFLAEditFlag { get; set; }
                    /// <summary>
                    /// Works the same way as ShouldSerializeCYLAEditFlag: a null or "" flag drops
                    /// the BFLAEditFlag key, and any other string, including whitespace, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        if (String.IsNullOrEmpty(BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// The type name is spelled differently from its siblings, but only the
                    /// property name STCG30Per reaches the JSON.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// The key here is OthSrcExclRaceHorse, not the OthSrcExclRaceHorseLottery key
                    /// used in ScheduleCYLAJson.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// A plain Int64 directly on the schedule, written as 0 when unset. Nothing
                    /// here computes it from the rows.
                    /// </summary>
                    public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }

                    /// <summary>
                    /// As in ScheduleCYLAJson, each wrapper only nests its row under the IncBFLA
                    /// key.
                    /// </summary>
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

                    public class STCG15PerBFLAJSon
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

                    public class LTCG10PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    public class LTCG20PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    public class LTCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Uses IncBFLAWithPreJSon, so this head has no BFlossPrevYrUndSameHeadSetoff
                    /// key.
                    /// </summary>
                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Also uses IncBFLAWithPreJSon, like OthSrcExclRaceHorseBFLAJson.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// The three totals are stored values; nothing here sums the per-head set-off
                    /// columns into them.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public Int64 TotBFLossSetoff { get; set; }
                        public Int64 TotUnabsorbedDeprSetoff { get; set; }
                        public Int64 TotAllUs35cl4Setoff { get; set; }
                    }

                    /// <summary>
                    /// The five-column row shared by every BFLA head except OthSrcExclRaceHorse and
                    /// IncOSDTAA. A change here alters the JSON of twelve heads.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                        public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public Int64 BFUnabsorbedDeprSetoff { get; set; }
                        public Int64 BFAllUs35Cl4Setoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }

                    /// <summary>
                    /// Same as IncBFLAJSon without BFlossPrevYrUndSameHeadSetoff. A value meant for
                    /// that column has nowhere to go for the two heads that use this row.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                        public Int64 BFUnabsorbedDeprSetoff { get; set; }
                        public Int64 BFAllUs35Cl4Setoff { get; set; }
                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                public partial class ScheduleCFLJson
                {


                    /// <summary>
                    /// With NullValueHandling.Ignore, a null year object is left out of the written
                    /// JSON, and a JSON null for this key leaves the property unchanged when
                    /// reading. The same attribute is repeated on each year property through
                    /// TotalOfBFLossesEarlierYrs.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }

                    /// <summary>
                    /// This is the last property with the attribute. The five properties after it
                    /// have none, so under default settings they are written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    /// <summary>
                    /// AdjTotBFLossInBFLA, CurrentAYloss, CurrentYearDistrUnitHolder,
                    /// CurrentYearLossCF and TotalLossCFSummary appear in the output even when
                    /// empty.
                    /// </summary>
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    /// <summary>
                    /// Holds one LossSummaryDetail object with seven Int64 columns, each written as
                    /// 0 when unset.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        /// <summary>
                        /// Its simple name matches the class nested in
                        /// CurrentYearDistrUnitHolderJson, but it is a separate type. Inside each
                        /// outer class, the name resolves to that class's own nested type.
                        /// </summary>
                        public class LossSummaryDetailJson
                        {
                            public Int64 TotalHPPTILossCF { get; set; }
                            public Int64 BusLossOthThanSpecLossCF { get; set; }
                            public Int64 LossFrmSpecBusCF { get; set; }
                            public Int64 LossFrmSpecifiedBusCF { get; set; }
                            public Int64 TotalSTCGPTILossCF { get; set; }
                            public Int64 TotalLTCGPTILossCF { get; set; }
                            public Int64 OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// Its nested LossSummaryDetailJson has only four columns: HP, STCG, LTCG and
                    /// race-horse. It has none of the business columns found in
                    /// CurrentYearLossCFJson.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        public class LossSummaryDetailJson
                        {
                            public Int64 TotalHPPTILossCF { get; set; }
                            public Int64 TotalSTCGPTILossCF { get; set; }
                            public Int64 TotalLTCGPTILossCF { get; set; }
                            public Int64 OthSrcLossRaceHorseCF { get; set; }
                        }
                    }

                    /// <summary>
                    /// This class and the five earlier-year classes through
                    /// LossCFFromPrev4thYearFromAYJson all carry a CarryFwdLossDetailSpcfBusJson
                    /// detail.
                    /// </summary>
                    public class LossCFFromPrev9thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }

                    public class LossCFFromPrev8thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }

                    public class LossCFFromPrev7thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev6thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }

                    public class LossCFFromPrev5thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }

                    public class LossCFFromPrev4thYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }

                    /// <summary>
                    /// From here through LossCFCurrentAssmntYearJson, the detail type switches to
                    /// CarryFwdLossWithoutSpecBusOSJson, so the JSON shape under CarryFwdLossDetail
                    /// differs from the older years above.
                    /// </summary>
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                    }

                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }


                    }

                    /// <summary>
                    /// Uses the same detail type as the two classes before it.
                    /// </summary>
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                    }

                    /// <summary>
                    /// Uses the same detail type as the three classes before it.
                    /// </summary>
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                    }
                    public partial class LossCFCurrentAssmntYear2021Json
                    {
                        /// <summary>
                        /// Uses CarryFwdLossDetailJson, a third detail shape, distinct from both
                        /// detail types used by the year classes above.
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                    }
                }
            }
        }
    }
}
