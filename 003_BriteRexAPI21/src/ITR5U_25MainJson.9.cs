/*
 * Declares nested data classes that Newtonsoft.Json turns into JSON objects and back. The classes
 * are named ScheduleCYLA, ScheduleBFLA, ScheduleCFL and ITRScheduleUD, and they hold whole-number
 * amounts as long. The classes do no arithmetic, so any link between a row and a total must be
 * kept by whatever fills them in. On output, each property name becomes the JSON key. Properties
 * are left out only where a JsonProperty NullValueHandling.Ignore attribute or a ShouldSerialize
 * method says so; otherwise longs are written even when 0, and unset objects or strings are
 * written as null. On reading, missing keys leave longs at 0 and objects at null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Schema.Generation;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCYLAJson
                {
                    /// <summary>
                    /// Wraps a single IncCYLAJson under the key "IncCYLA", so the output is
                    /// {"IncCYLA": {...}}, or {"IncCYLA": null} if it is never assigned.
                    /// IncOSDTAAJson below has the same shape but is a separate type, so either one
                    /// can change without affecting the other.
                    /// </summary>
                    public class OthSrcRaceHorseJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class IncOSDTAAJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    /// <summary>
                    /// Holds three totals that nothing here derives from the row objects; the code
                    /// that fills this object is responsible for making them match.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// Unlike IncCYLAJson, this type has no HPlossCurYrSetoff member, so that key
                    /// never appears in this object's JSON; it is absent, not written as 0.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// The full five-amount row. For example, new IncCYLAJson {
                    /// IncOfCurYrUnderThatHead = 5000 } still writes all five keys, with the other
                    /// four set to 0. IncOfCurYrAfterSetOff is not computed from the other fields,
                    /// so the caller must set it.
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
                    /// Has no OthSrcLossNoRaceHorseSetoff member, so that key is absent from this
                    /// object's JSON.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Has no BusLossSetoff member, so that key is absent from this object's JSON.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Another set of totals with no computed link to the rows or to
                    /// TotalCurYrJson.
                    /// </summary>
                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    /// <summary>
                    /// These balances are stored as given; nothing here subtracts the set-off
                    /// totals from TotalCurYrJson to produce them.
                    /// </summary>
                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }


                }
                /// <summary>
                /// None of the per-head properties carries a NullValueHandling attribute, so each
                /// unassigned head is written as "Key": null and is not dropped.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    /// <summary>
                    /// This wrapper, like most below, holds one IncBFLAJSon under the key
                    /// "IncBFLA". Each is still a distinct type, so a single head's shape can
                    /// change without touching the others.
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

                    public class LTCG10PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public class LTCG12_5PerBFLAJson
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
                    /// Uses IncBFLAWithPreJSon, which has no BFlossPrevYrUndSameHeadSetoff, so that
                    /// key is absent for this head.
                    /// </summary>
                    public class OthSrcExclRaceHorseBFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    /// <summary>
                    /// A different type from OthSrcRaceHorseJson in ScheduleCYLAJson, even though
                    /// both cover the same name; this one carries the IncBFLAJSon fields.
                    /// </summary>
                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Like OthSrcExclRaceHorse, this head uses the shorter IncBFLAWithPreJSon
                    /// shape.
                    /// </summary>
                    public class IncOSDTAABFLAJson
                    {
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    public string BFLAEditFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft finds this method by the pattern ShouldSerialize plus the
                    /// property name and leaves the key out when it returns false. A null or empty
                    /// flag is omitted, while a flag of " " is still written. Renaming either the
                    /// property or the method breaks the match, and the flag would then always be
                    /// written. The method is not consulted when reading JSON.
                    /// </summary>
                    public bool ShouldSerializeBFLAEditFlag()
                    {
                       if (string.IsNullOrEmpty(BFLAEditFlag)) return false;
                       else return true;
                     }
                    
                    public HPBFLAJSon HP { get; set; }
                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// The JSON keys come from property names, not type names, so the output uses
                    /// "SpeculationIncome" and "SpecifiedBusIncome". Renaming one of these
                    /// properties changes the key that is written and the key that is read.
                    /// </summary>
                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }
                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerBFLAJSon STCG15Per { get; set; }
                    public STCG20PerBFLAJSon STCG20Per { get; set; }
                    public STCG30PerBGLAJson STCG30Per { get; set; }
                    public STCGAppRateBFLAJson STCGAppRate { get; set; }
                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }
                    /// <summary>
                    /// The key written is "ProfitFrmRaceHorse", even though the property's type is
                    /// named OthSrcRaceHorseBFLAJson.
                    /// </summary>
                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// Has no NullValueHandling attribute, so if this is unset it is written as
                    /// null.
                    /// </summary>
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// A plain stored amount, written as 0 when unset; nothing here computes it
                    /// from the per-head rows or from TotalBFLossSetOff.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }

                    /// <summary>
                    /// Holds the amount brought in from CYLA, three kinds of set-off and the
                    /// remainder. The remainder is not computed, so, for example, 1000 in and 400
                    /// set off gives 600 only if the caller stores 600.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        /// <summary>
                        /// These expanded accessors behave exactly like the one-line
                        /// auto-properties next to them.
                        /// </summary>
                        public long BFAllUs35Cl4Setoff
                        {
                            get;
                            set;
                        }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }

                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                /// <summary>
                /// Each year entry from LossCFFromPrev9thYearFromAY through
                /// TotalOfBFLossesEarlierYrs is dropped from the output when it is null. The five
                /// summary properties after them have no attribute, so they are written as null
                /// when unset.
                /// </summary>
                public class ScheduleCFLJson
                {
                    /// <summary>
                    /// For example, if only LossCFFromPrevYrToAY is set, the output has that one
                    /// year key plus the five summary keys, each holding null.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    /// <summary>
                    /// This and the next four summary properties are always present in the output,
                    /// either as an object or as null.
                    /// </summary>
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    /// <summary>
                    /// Its nested LossSummaryDetailJson is its own type, separate from
                    /// LosssummarydetailJSon, even though the two have the same seven members. A
                    /// change to one does not reach the other, but both are written under the key
                    /// "LossSummaryDetail".
                    /// </summary>
                    public class CurrentYearLossCFJson
                    {
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF
                            {
                                get;
                                set;
                            }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }

                        }

                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// Its nested LossSummaryDetailJson is a third summary type, with only four of
                    /// the seven amounts, and is also written under "LossSummaryDetail".
                    /// </summary>
                    public class CurrentYearDistrUnitHolderJson
                    {
                        //share in capital gain or loss of trust, in which you are a unit holder
                        public class LossSummaryDetailJson
                        {
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }

                        public LossSummaryDetailJson LossSummaryDetail { get; set; }
                    }
                    /// <summary>
                    /// The year entries from the 9th back through the 3rd all use
                    /// CarryFwdLossDetailSpcfBusJson, which holds only a filing date and one
                    /// amount.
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

                    public class LossCFFromPrev3rdYearFromAYJson
                    {
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// This entry, LossCFFromPrevYrToAY, LossCFCurrentAssmntYear and
                    /// LossCFCurrentAssmntYear2021 use CarryFwdLossWithoutSpecBusOSJson.
                    /// </summary>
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
                    public class LossCFCurrentAssmntYear2021Json
                    {
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// This entry and the three after it use the full CarryFwdLossDetailJson, which
                    /// adds LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
                    /// </summary>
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

                    public class LossCFCurrentAssmntYear2025Json
                    {
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// Compared with CarryFwdLossDetailJson, this type has no LossFrmSpecBusCF or
                    /// OthSrcLossRaceHorseCF, so those keys never appear for the years that use it.
                    /// </summary>
                    public class CarryFwdLossWithoutSpecBusOSJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Leaves the key out when the date is null or empty. The string is stored
                        /// as given and is never parsed or checked as a date.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }


                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                    }
                    /// <summary>
                    /// Only the filing date and LossFrmSpecifiedBusCF are carried, so an object of
                    /// this type writes at most two keys.
                    /// </summary>
                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        public long LossFrmSpecifiedBusCF { get; set; }
                    }

                    /// <summary>
                    /// This type has no ShouldSerializeDateOfFiling, so here a null date is written
                    /// as null and an empty one as "", whereas the other two detail types leave it
                    /// out.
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
                    /// This wrapper, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and
                    /// CurrentAYlossJson all share LosssummarydetailJSon, so adding a member to it
                    /// changes all four outputs.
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
                    /// Seven stored amounts; nothing here adds the year entries up to fill them.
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

                public partial class ITRScheduleUDJson
                {
                    /// <summary>
                    /// CurrAssYr has no attribute or ShouldSerialize method, so it is written as
                    /// null when unset. The two balances next to it are written as 0 when unset.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }

                    /// <summary>
                    /// Left out of the output when null. An empty list is still written, as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }

                    /// <summary>
                    /// These totals are stored separately, and nothing here sums the ScheduleUD
                    /// list to fill them, so they must be kept in step with the list by the caller.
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
