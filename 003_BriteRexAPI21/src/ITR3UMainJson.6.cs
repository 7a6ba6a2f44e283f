/*
 * Declares plain data classes, nested in ITR3UMainJson.ITRJSon, that Newtonsoft.Json turns into
 * JSON and reads back; they hold no logic beyond deciding which members get written. Three
 * schedule classes (ScheduleCYLAJSon, ScheduleBFLAJSon, ScheduleCFLJSon) each hold a fixed set of
 * section properties. Most sections wrap one shared detail type of long amounts, so a change to
 * IncCYLAJson, IncBFLAJSon or CarryFwdLossDetailJson reaches every section that uses it. Output is
 * trimmed in two ways. Section properties marked NullValueHandling.Ignore are left out when null,
 * and ShouldSerialize methods, which Newtonsoft.Json pairs with properties by name, drop selected
 * long amounts when they are zero.
 */
using System.Collections.Generic;
using static System.Net.Mime.MediaTypeNames;
using Newtonsoft.Json;
using System.Xml.Serialization;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {


        public partial class ITRJSon
        {

            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Has no NullValueHandling setting, so with default serializer settings a null
                /// DateRange is written as an explicit null rather than being left out.
                /// </summary>
                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson  DateRange { get; set; }
                }
            }

            /// <summary>
            /// Groups the per-head sections of this schedule, each carrying the same IncCYLAJson
            /// amounts, plus three summary objects (TotalCurYr, TotalLossSetOff, LossRemAftSetOff)
            /// holding totals. Nothing here computes or checks a total against the heads, so
            /// whoever fills the object must keep them consistent.
            /// </summary>
            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// Left out of the JSON when null, so an unset head produces no key at all instead
                /// of a key with a null value.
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
                /// The seven capital-gain heads from STCG15Per to LTCGDTAARate, and IncOSDTAA
                /// below, carry no NullValueHandling attribute. With default settings each is
                /// written as null when unset, unlike the neighbouring heads, which are omitted.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }
                public STCG30PerJson STCG30Per { get; set; }
                public STCGAppRateJson STCGAppRate { get; set; }
                public STCGDTAARateJson STCGDTAARate { get; set; }
                public LTCG10PerJson LTCG10Per { get; set; }
                public LTCG20PerJson LTCG20Per { get; set; }
                public LTCGDTAARateJson LTCGDTAARate { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// The summary objects are omitted when null, but once present every total inside
                /// them is written, because their classes have no ShouldSerialize methods.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                /// <summary>
                /// Every head class from SalaryJSon to IncOSDTAAJson is a one-property wrapper
                /// around IncCYLAJson. The wrapper only decides the key the shared amounts sit
                /// under, which by default is the property name, for example Salary then IncCYLA.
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
                /// Three plain long totals with no conditional serialization, so each is written
                /// even when 0.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }

                }
                /// <summary>
                /// Holds the shared amounts for one head. IncOfCurYrUnderThatHead and
                /// IncOfCurYrAfterSetOff are always written, while the three set-off amounts are
                /// written only when non-zero. Example: with BusLossSetoff = 20000 and the other
                /// two set-offs at 0, the output has IncOfCurYrUnderThatHead, BusLossSetoff and
                /// IncOfCurYrAfterSetOff. IncOfCurYrAfterSetOff is stored as given, and nothing
                /// here derives it from the other amounts.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Newtonsoft.Json calls this because its name is ShouldSerialize followed by
                    /// the property name. Renaming the property without renaming the method breaks
                    /// the pairing, and the amount is then always written. Any non-zero value,
                    /// negative included, returns true: -500 is written, while 0 is dropped.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        return HPlossCurYrSetoff != 0 ? true : false;
                    }
                    public long BusLossSetoff { get; set; }
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        return BusLossSetoff != 0 ? true : false;
                    }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        return OthSrcLossNoRaceHorseSetoff != 0 ? true : false;
                    }
                    
                    /// <summary>
                    /// Has no ShouldSerialize method, so it appears in the output even when 0.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff {get; set;}
                }
                /// <summary>
                /// All three totals are plain longs and are written whenever the object itself is
                /// present.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                /// <summary>
                /// Like TotalLossSetOffJson, these balances are never skipped at zero, so a zero
                /// balance still shows up as an explicit 0.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }

            /// <summary>
            /// Follows the head layout of ScheduleCYLAJSon but wraps IncBFLAJSon, except Salary,
            /// which has its own two-amount type. IncomeOfCurrYrAftCYLABFLA sits directly on the
            /// schedule.
            /// </summary>
            public class ScheduleBFLAJSon
            {
                /// <summary>
                /// Unlike the heads marked to be omitted, Salary has no NullValueHandling
                /// attribute, so with default settings a null Salary is written as null.
                /// </summary>
                public SalaryBFLAJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

                /// <summary>
                /// These seven capital-gain heads also carry no attribute and are written as null
                /// when unset under default settings.
                /// </summary>
                public STCG15PerBFLAJSon STCG15Per { get; set; }
                public STCG30PerBGLAJson STCG30Per { get; set; }
                public STCGAppRateBFLAJson STCGAppRate { get; set; }
                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                public LTCG10PerBFLAJson LTCG10Per { get; set; }
                public LTCG20PerBFLAJson LTCG20Per { get; set; }
                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long, so its default 0 is written whenever the schedule is serialized
                /// and the value was never set.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// The wrapper places SalaryOthSrcIncBFLAJson under the key IncBFLA, the same key
                /// the other heads use for IncBFLAJSon, though the inner shape differs.
                /// </summary>
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    /// <summary>
                    /// Holds only the before and after amounts, with no set-off fields and no
                    /// conditional serialization, so both values are always written.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }

                    }

                }

                /// <summary>
                /// Each head class from HPBFLAJSon to IncOSDTAABFLAJson is a one-property wrapper
                /// that places IncBFLAJSon under the key IncBFLA.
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
                public class OthSrcExclRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }
                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }
                public class IncOSDTAABFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }
                /// <summary>
                /// Totals written in full whenever the object is present; no member is skipped at
                /// zero.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                    public long TotUnabsorbedDeprSetoff { get; set; }
                    public long TotAllUs35cl4Setoff { get; set; }

                }
                /// <summary>
                /// Of the three set-off amounts, only BFlossPrevYrUndSameHeadSetoff is dropped at
                /// zero. BFUnabsorbedDeprSetoff and BFAllUs35Cl4Setoff have no ShouldSerialize
                /// method and are always written. Example: with every amount 0 the output still has
                /// four keys: IncOfCurYrUndHeadFromCYLA, BFUnabsorbedDeprSetoff, BFAllUs35Cl4Setoff
                /// and IncOfCurYrAfterSetOffBFLosses.
                /// </summary>
                public class IncBFLAJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFlossPrevYrUndSameHeadSetoff
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Omits the key when the value is 0. When JSON without the key is read back,
                    /// the property keeps its default of 0, so a zero survives a round trip.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        return BFlossPrevYrUndSameHeadSetoff != 0 ? true : false;
                    }
                    public long BFUnabsorbedDeprSetoff
                    {
                        get; set;
                    }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    /// <summary>
                    /// Stored as given; nothing in this class derives it from the head amount and
                    /// the set-offs.
                    /// </summary>
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }

                }

            }

            /// <summary>
            /// Lists carried-forward amounts by year slot, from LossCFFromPrev9thYearFromAY down to
            /// LossCFCurrentAssmntYear2021, each slot wrapping one CarryFwdLossDetailJson. Four
            /// summary objects follow, each wrapping LosssummarydetailJSon. The year slots are
            /// separate named properties rather than a list, so adding a slot means adding both a
            /// property and its wrapper class.
            /// </summary>
            public class ScheduleCFLJSon
            {

                /// <summary>
                /// Each year slot marked this way is left out when null, so a slot with no entry
                /// produces no key.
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
                /// <summary>
                /// LossCFCurrentAssmntYear2021 and the four summary properties after it have no
                /// NullValueHandling attribute, so with default settings they are written as null
                /// when unset.
                /// </summary>
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                public CurrentAYlossJson CurrentAYloss { get; set; }
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Each year-slot class through LossCFCurrentAssmntYear2021Json does nothing but
                /// wrap CarryFwdLossDetailJson under the key CarryFwdLossDetail.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev8thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev7thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev6thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev5thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev4thYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrev2ndYearFromAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFFromPrevYrToAYJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYearJson
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2021Json
                {
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                /// <summary>
                /// Every long amount here has a ShouldSerialize method and is left out at zero.
                /// DateOfFiling, a string, has none and is written even when null under default
                /// settings. Example: BusLossOthThanSpecLossCF = 5000 with all other amounts 0
                /// yields only DateOfFiling and BusLossOthThanSpecLossCF.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// Kept as a string, so serialization does no date parsing or format check and
                    /// the text passes through unchanged.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Same rule as the other ShouldSerialize methods: only exactly 0 is dropped,
                    /// and negative amounts are written.
                    /// </summary>
                    public bool ShouldSerializeTotalHPPTILossCF()
                    {
                        return TotalHPPTILossCF != 0 ? true : false;
                    }
                    public long BrtFwdBusLoss
                    {
                        get; set;
                    }
                    public bool ShouldSerializeBrtFwdBusLoss()
                    {
                        return BrtFwdBusLoss != 0 ? true : false;
                    }
                    /// <summary>
                    /// BrtFwdBusLoss and AdjustAccTax115BACAmt exist in this class but not in
                    /// LosssummarydetailJSon, so the summary objects have no place for them.
                    /// </summary>
                    public long AdjustAccTax115BACAmt
                    {
                        get; set;
                    }
                    public bool ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        return AdjustAccTax115BACAmt != 0 ? true : false;
                    }
                    public long BusLossOthThanSpecLossCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        return BusLossOthThanSpecLossCF != 0 ? true : false;
                    }
                    public long LossFrmSpecBusCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeLossFrmSpecBusCF()
                    {
                        return LossFrmSpecBusCF != 0 ? true : false;
                    }
                    public long LossFrmSpecifiedBusCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        return LossFrmSpecifiedBusCF != 0 ? true : false;
                    }
                    public long TotalSTCGPTILossCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        return TotalSTCGPTILossCF != 0 ? true : false;
                    }
                    public long TotalLTCGPTILossCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        return TotalLTCGPTILossCF != 0 ? true : false;
                    }
                    public long OthSrcLossRaceHorseCF
                    {
                        get; set;
                    }
                    public bool ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        return OthSrcLossRaceHorseCF != 0 ? true : false;
                    }
                }
                /// <summary>
                /// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson
                /// and CurrentAYlossJson all wrap the same LosssummarydetailJSon under the key
                /// LossSummaryDetail. Nothing here sums the year slots into them.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class AdjTotBFLossInBFLAJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class TotalLossCFSummaryJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                /// <summary>
                /// Summary amounts are plain longs with no ShouldSerialize methods, so all seven
                /// keys are written, zeros included, even though the same names are dropped at zero
                /// in CarryFwdLossDetailJson.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public long TotalHPPTILossCF { get; set; }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
                public class CurrentAYlossJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

            }




            public partial class ITR3ScheduleUDJSon
            {
                /// <summary>
                /// A free-form string with no NullValueHandling attribute, so it is written as null
                /// when unset under default settings.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }

                /// <summary>
                /// Only a null list is omitted; an empty list is still written as an empty JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }

                /// <summary>
                /// A plain long written even when 0; nothing in this class computes it from the
                /// ScheduleUD entries.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
            }
        }
    }
}
