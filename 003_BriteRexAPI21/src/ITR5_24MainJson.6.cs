/*
 * Nested classes that Newtonsoft.Json maps to and from the JSON of the loss schedules:
 * ScheduleCYLAJson and ScheduleBFLAJson rows per income head, per-year ScheduleCFLJson entries,
 * and ITRScheduleUDJson totals. Each schedule exposes one property per head or year, and most of
 * those properties are thin wrappers around a shared row class, so several heads share one field
 * layout. No value is computed here; the only behaviour is deciding which members are written,
 * through ShouldSerializeX methods and NullValueHandling.Ignore attributes. Property names are the
 * JSON keys, so renaming a property changes the JSON, while class names never reach the output.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            
            public partial class ITR5Json
            {
                public partial class ScheduleCYLAJson
                {
                    /// <summary>
                    /// Each head wrapper here holds a single row, so in the JSON this head is an
                    /// object with one IncCYLA key that holds the amounts; the wrapper only adds
                    /// that object level.
                    /// </summary>
                    public class STCG30PerJson
                    {
                        /// <summary>
                        /// Starts null. With no attribute on it, a null row is written or left out
                        /// according to the serializer settings of the caller.
                        /// </summary>
                        public IncCYLAJson IncCYLA { get; set; }


                    }
                    /// <summary>
                    /// Same shape as STCG30PerJson: one IncCYLA row built on the shared IncCYLAJson
                    /// layout.
                    /// </summary>
                    public class STCGAppRateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Shares the IncCYLAJson layout, so it carries the same five amount keys as
                    /// the other capital-gain heads.
                    /// </summary>
                    public class STCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Same single-row wrapper as the other heads; only the property holding it
                    /// decides its JSON key.
                    /// </summary>
                    public class LTCG10PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }
                    /// <summary>
                    /// Another IncCYLAJson wrapper. Changing IncCYLAJson changes this head and
                    /// every other head that uses it.
                    /// </summary>
                    public class LTCG20PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }
                    /// <summary>
                    /// Same IncCYLAJson wrapper as the heads above.
                    /// </summary>
                    public class LTCGDTAARateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }

                    }
                    /// <summary>
                    /// Unlike the other heads in this schedule, this one uses IncCYLAOSJson, so its
                    /// row has no OthSrcLossNoRaceHorseSetoff key.
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        public IncCYLAOSJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Uses the full IncCYLAJson row, so OthSrcLossNoRaceHorseSetoff is present
                    /// here but absent from OthSrcExclRaceHorseJson.
                    /// </summary>
                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Another IncCYLAJson wrapper with the full five-field row.
                    /// </summary>
                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// Three plain totals. Nothing in these classes opts them out of output, and on
                    /// reading a missing key leaves 0.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// Same as IncCYLAJson without HPlossCurYrSetoff. Every unset field is still a
                    /// long, so it holds 0 rather than being absent.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Shared row used by most head wrappers in this schedule.
                    /// IncOfCurYrAfterSetOff is stored as the caller sets it; nothing here derives
                    /// it from the other four fields or checks that they agree.
                    /// </summary>
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Same as IncCYLAJson without OthSrcLossNoRaceHorseSetoff; it is the row type
                    /// of OthSrcExclRaceHorseJson.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Same as IncCYLAJson without BusLossSetoff.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Three stored totals. This class does not sum the head rows, so the caller
                    /// must keep them consistent.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }
                    /// <summary>
                    /// Plain balances, stored and written as given, with 0 when unset.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }
                /// <summary>
                /// One property per head, each wrapping a single IncBFLA row, plus a totals block
                /// and one overall amount. All section properties lack NullValueHandling
                /// attributes, so a null section follows the serializer settings.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    /// <summary>
                    /// Optional flag. It is written only when the method below allows it.
                    /// </summary>
                    public string BFLAEditFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json looks for a public bool method named ShouldSerialize plus
                    /// the exact property name and calls it before writing BFLAEditFlag. For null
                    /// or "" it returns false and the key is dropped; for " " it returns true,
                    /// since IsNullOrEmpty does not treat whitespace as empty. Renaming either the
                    /// property or the method alone breaks the pairing, and the flag is then always
                    /// written. This affects only writing; reading still fills the property.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                        if (string.IsNullOrEmpty(BFLAEditFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Property names in this list are the JSON keys, so they must match what the
                    /// consumer of the JSON expects.
                    /// </summary>
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// The key written here is SpeculationIncome; the class name
                    /// SpeculativeIncBFLAJSon never appears in the JSON.
                    /// </summary>
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    /// <summary>
                    /// Only the key STCG30Per reaches the JSON; the class name STCG30PerBGLAJson
                    /// can change without altering output.
                    /// </summary>
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// Uses a wrapper whose row is IncBFLAWithPreJSon, so this head has no
                    /// BFlossPrevYrUndSameHeadSetoff key.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    /// <summary>
                    /// The key is ProfitFrmRaceHorse, even though the class holding it is named
                    /// OthSrcRaceHorseBFLAJson.
                    /// </summary>
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    /// <summary>
                    /// Like OthSrcExclRaceHorse, this head uses the shorter IncBFLAWithPreJSon row.
                    /// </summary>
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// Plain long, never null: an unset value is written as 0 unless the serializer
                    /// settings drop default values.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }
                    /// <summary>
                    /// This wrapper and the ones below differ only in class name; each holds one
                    /// row under the key IncBFLA.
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
                    /// One of two wrappers here using IncBFLAWithPreJSon instead of IncBFLAJSon.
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
                    /// Shares the shorter row with OthSrcExclRaceHorseBFLAJson; adding a field to
                    /// IncBFLAJSon does not reach these two heads.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// Totals stored as given; nothing here adds up the head rows.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    /// <summary>
                    /// Row shared by most heads in this schedule. IncOfCurYrAfterSetOffBFLosses is
                    /// not computed from the other fields.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    /// <summary>
                    /// IncBFLAJSon without BFlossPrevYrUndSameHeadSetoff.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                /// <summary>
                /// Per-year sections followed by summary blocks. The first fifteen properties carry
                /// NullValueHandling.Ignore, so an unassigned year is left out of the JSON. The
                /// last five have no attribute and follow the serializer settings when null.
                /// </summary>
                public class ScheduleCFLJson
                {
                    /// <summary>
                    /// The attribute applies to this property only. On reading, a JSON null for
                    /// this key is skipped and the property stays null.
                    /// </summary>
                    [JsonProperty(NullValueHandling =NullValueHandling.Ignore)]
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
                    /// From here through LossCFCurrentAssmntYear, the entries use
                    /// CarryFwdLossWithoutSpecBusOSJson; the older years above use the one-amount
                    /// CarryFwdLossDetailSpcfBusJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    /// <summary>
                    /// The four numbered-year entries use the full CarryFwdLossDetailJson layout.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }
                    /// <summary>
                    /// Last property that is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    /// <summary>
                    /// First of five properties without NullValueHandling.Ignore; a null here
                    /// follows the serializer settings instead of being omitted.
                    /// </summary>
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    /// <summary>
                    /// Its detail holds four fields only, unlike the seven in
                    /// CurrentYearLossCFJson.
                    /// </summary>
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                    

                    /// <summary>
                    /// The nested LossSummaryDetailJson has the same seven fields as
                    /// LosssummarydetailJSon but is a separate type, so values cannot be assigned
                    /// between the two; copying needs each field set by hand.
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }

                        }
                    }
                    /// <summary>
                    /// Its nested LossSummaryDetailJson shares a simple name with the one in
                    /// CurrentYearLossCFJson, but each is a distinct type reached through its
                    /// enclosing class.
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }

                        }
                    }
                    /// <summary>
                    /// The six oldest year entries, 9th back to 4th, wrap
                    /// CarryFwdLossDetailSpcfBusJson, which holds only a date and one amount.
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
                    /// The 3rd-year, 2nd-year, previous-year and current-year entries wrap
                    /// CarryFwdLossWithoutSpecBusOSJson.
                    /// </summary>
                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrev2ndYearFromAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFFromPrevYrToAYJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYearJson
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    /// <summary>
                    /// The four numbered-year wrappers share CarryFwdLossDetailJson, the only
                    /// detail type with all nine amounts.
                    /// </summary>
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2022Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2023Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public class LossCFCurrentAssmntYear2024Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// Seven amounts plus an optional date. It has no LossFrmSpecBusCF or
                    /// OthSrcLossRaceHorseCF key.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same convention as ShouldSerializeBFLAEditFlag: a null or "" date is
                        /// left out, and any other string, whitespace included, is written.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Amounts have no opt-out, so each is written, and an unset one is 0.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }

                    }
                    /// <summary>
                    /// Date and one amount only. An instance with no date set is written with just
                    /// LossFrmSpecifiedBusCF.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Drops DateOfFiling from output when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            else
                                return true;
                        }
                        public long LossFrmSpecifiedBusCF { get; set; }

                    }
                    /// <summary>
                    /// Unlike the two detail types above, DateOfFiling has no ShouldSerialize
                    /// method. An empty string is written as "", and a null follows the
                    /// serializer's null handling.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                    /// <summary>
                    /// These three wrappers and CurrentAYlossJson all share LosssummarydetailJSon,
                    /// so a field added there appears in each of them.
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
                    /// Seven stored amounts, none derived; a summary block holds whatever its
                    /// builder assigns.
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
                    /// <summary>
                    /// Same single-detail wrapper as TotalLossCFSummaryJson.
                    /// </summary>
                    public class CurrentAYlossJson
                    {
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }
                
                public partial class ITRScheduleUDJson
                {
                    /// <summary>
                    /// Plain string with no opt-out, so a null value follows the serializer
                    /// settings.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as an empty JSON
                    /// array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }
                    /// <summary>
                    /// Totals are stored as given; nothing here sums the ScheduleUD entries.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                }
            }
        }
    }
}
