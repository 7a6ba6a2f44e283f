/*
 * Declares the data shapes that Newtonsoft.Json maps to and from a nested JSON document. There are
 * two groups: per-head income blocks that each wrap one set-off breakdown, and a carry-forward
 * loss schedule with one slot per year. No type here does any work, and serialization behaviour
 * comes only from attributes and a method-naming convention. Nested objects marked
 * NullValueHandling.Ignore are left out of the output when null, so a caller builds only the
 * branches it needs. Int64 properties cannot be null and are always written, with 0 as the
 * default, while the optional DateOfFiling strings are dropped through ShouldSerializeDateOfFiling
 * methods.
 */
using System;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon{
            public partial class ScheduleBFLAJSon
            {

                /// <summary>
                /// No PropertyName is given on any attribute here, so each JSON key comes from the
                /// property name under the serializer's naming rules, and renaming a property
                /// changes the document. LTCGDTAARate uses the ITRJSon-level Ltcgdtaarate1JSon, not
                /// a class nested in this schedule.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.Ltcgdtaarate1JSon LTCGDTAARate { get; set; }

                /// <summary>
                /// OthSrcExclRaceHorse and IncOSDTAA wrap the four-field IncBFLAWithPreJSon.
                /// ProfitFrmRaceHorse wraps the five-field IncBFLAJSon, so only its output carries
                /// BFlossPrevYrUndSameHeadSetoff.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// No code in these types fills TotBFLossSetoff or its siblings from the per-head
                /// blocks above; whatever the caller sets is written as is.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }
                /// <summary>
                /// Unlike the objects above, this value has no attribute and cannot be null, so it
                /// is always written. An unset value serializes as 0, and a document without this
                /// key deserializes to 0.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }


                /// <summary>
                /// Single-member wrapper. A non-null instance whose IncBFLA is null serializes as
                /// an empty object {}, not as an omitted key; only a null wrapper is left out.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleBFLAJSon.IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// Same wrapper shape as OthSrcExclRaceHorseJson, but it holds IncBFLAJSon, so one
                /// extra key appears in its output.
                /// </summary>
                public class ProfitFrmRaceHorseJson
                {



                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
                }


                /// <summary>
                /// Shares IncBFLAWithPreJSon with OthSrcExclRaceHorseJson, so a change to that type
                /// changes both blocks.
                /// </summary>
                public class IncOSDTAAJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleBFLAJSon.IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// Four-field set-off row. Nothing in the type relates the values to each other;
                /// each Int64 is stored and written exactly as set, and all four are written even
                /// when 0.
                /// </summary>
                public class IncBFLAWithPreJSon
                {

                    public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                    public Int64 BFUnabsorbedDeprSetoff { get; set; }

                    public Int64 BFAllUs35Cl4Setoff { get; set; }

                    public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                }

            }

            /// <summary>
            /// From here to Profitfrmracehorse1JSon, each ITRJSon-level wrapper has the same single
            /// IncBFLA property of type IncBFLAJSon. With default settings the class name does not
            /// appear in the JSON, so the key is set by the property that holds the wrapper.
            /// </summary>
            public class HP1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Busprofexclspecprof1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profgainus115b2JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Speculationincome1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Specifiedbusincome1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// The class name ends in Jso rather than JSon, and any reference must use this exact
            /// spelling.
            /// </summary>
            public class Stcg15per1Jso
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg20per1Json
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg30per1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgapprate1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgdtaarate1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg10per1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg12_5per1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg20per1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Referenced by ScheduleBFLAJSon.LTCGDTAARate above.
            /// </summary>
            public class Ltcgdtaarate1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Separate type from ScheduleBFLAJSon.ProfitFrmRaceHorseJson even though both wrap
            /// IncBFLAJSon; one cannot be assigned where the other is expected.
            /// </summary>
            public class Profitfrmracehorse1JSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Five-field row shared by every ITRJSon-level wrapper above and by
            /// ScheduleBFLAJSon.ProfitFrmRaceHorseJson, so adding or removing a property changes
            /// all those blocks at once. A freshly constructed instance serializes all five keys
            /// with value 0.
            /// </summary>
            public class IncBFLAJSon
            {

                public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                /// <summary>
                /// The one field this row has beyond IncBFLAWithPreJSon.
                /// </summary>
                public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }

                public Int64 BFUnabsorbedDeprSetoff { get; set; }

                public Int64 BFAllUs35Cl4Setoff { get; set; }

                public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
            }

            /// <summary>
            /// Three totals, all Int64 and so always written; none is derived here.
            /// </summary>
            public class TotalbflosssetoffJSon
            {

                public Int64 TotBFLossSetoff { get; set; }

                public Int64 TotUnabsorbedDeprSetoff { get; set; }

                public Int64 TotAllUs35cl4Setoff { get; set; }
            }


            /// <summary>
            /// Carry-forward schedule with one optional slot per year, each wrapping a
            /// CarryFwdLossDetail of one of three shapes. The 9th to 2nd prior years use
            /// CarryFwdLossDetailSpcfBusJson. LossCFFromPrevYrToAY, LossCFCurrentAssmntYear, 2021
            /// and 2022 use CarryFwdLossWithoutSpecBusOSJson. 2023 to 2026 use
            /// CarryFwdLossDetailJson.
            /// </summary>
            public class ScheduleCFLJson
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }

                /// <summary>
                /// The year-named slots sit beside LossCFCurrentAssmntYear, and nothing makes them
                /// exclusive: a caller that sets both that slot and a year slot gets both keys.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public LossCFCurrentAssmntYear2026Json LossCFCurrentAssmntYear2026 { get; set; }

                /// <summary>
                /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss, CurrentYearLossCF
                /// and TotalLossCFSummary all wrap LosssummarydetailJSon.
                /// CurrentYearDistrUnitHolder uses its own four-field type instead.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public CurrentAYlossJson CurrentAYloss { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Wrapper over the shared eight-field LosssummarydetailJSon, written with its full
                /// nested path.
                /// </summary>
                public class CurrentYearLossCFJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleCFLJson.LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class CurrentYearDistrUnitHolderJson
                {

                    /// <summary>
                    /// Inside this class the name LossSummaryDetailJson binds to the nested class
                    /// below. ScheduleCFLJson.LosssummarydetailJSon differs only in letter case,
                    /// and because C# names are case-sensitive the two are unrelated types.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// Four fields, the same names as ITRJSon.Losssummarydetail1JSon, but the types
                    /// are separate and nothing here converts between them.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {

                        public Int64 TotalHPPTILossCF { get; set; }

                        public Int64 TotalSTCGPTILossCF { get; set; }

                        public Int64 TotalLTCGPTILossCF { get; set; }

                        public Int64 OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                /// <summary>
                /// The full path names the same CarryFwdLossDetailSpcfBusJson that the 8th to 2nd
                /// year wrappers reference by its short name.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleCFLJson.CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev8thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev7thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev6thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev5thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev4thYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev3rdYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev2ndYearFromAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// From this slot the detail shape changes to CarryFwdLossWithoutSpecBusOSJson,
                /// which carries many loss figures instead of just one.
                /// </summary>
                public class LossCFFromPrevYrToAYJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYearJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2021Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2022Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// From 2023 the detail shape changes again, to CarryFwdLossDetailJson, which adds
                /// LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
                /// </summary>
                public class LossCFCurrentAssmntYear2023Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2024Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2025Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFCurrentAssmntYear2026Json
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }

                /// <summary>
                /// Compared with CarryFwdLossDetailJson, it lacks LossFrmSpecBusCF and
                /// OthSrcLossRaceHorseCF, so those keys never appear for the slots that use it.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {

                    /// <summary>
                    /// Plain string with no format check; any text passes through unchanged in both
                    /// directions.
                    /// </summary>
                    public string DateOfFiling { get; set; }

/// <summary>
/// Newtonsoft.Json calls a public bool method named ShouldSerialize plus the property name before
/// writing that property. Returning false drops DateOfFiling when it is null or empty, while a
/// single space is not empty and is written. Renaming the property without renaming this method
/// turns the check off, and reading JSON does not consult the method.
/// </summary>
public bool ShouldSerializeDateOfFiling() { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }

                    public Int64 TotalHPPTILossCF { get; set; }

                    public Int64 BroughtFrwrdBusLoss { get; set; }

                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }

                    public Int64 LossFrmSpecifiedBusCF { get; set; }

                    public Int64 LossFrmLifeInsBusUs115B { get; set; }

                    public Int64 TotalSTCGPTILossCF { get; set; }

                    public Int64 TotalLTCGPTILossCF { get; set; }
                }

                public class CarryFwdLossDetailSpcfBusJson
                {

                    public string DateOfFiling { get; set; }
/// <summary>
/// Same by-name suppression as in CarryFwdLossWithoutSpecBusOSJson; it must keep the exact name to
/// take effect.
/// </summary>
public bool ShouldSerializeDateOfFiling() { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }

                    /// <summary>
                    /// The only figure in this detail shape; it is always written, as 0 when unset.
                    /// </summary>
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                }

                public class CarryFwdLossDetailJson
                {

                    public string DateOfFiling { get; set; }
/// <summary>
/// Same suppression of a null or empty DateOfFiling as the other detail shapes.
/// </summary>
public bool ShouldSerializeDateOfFiling() { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }

                    public Int64 TotalHPPTILossCF { get; set; }

                    public Int64 BroughtFrwrdBusLoss { get; set; }

                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }

                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }

                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys. Both are
                    /// always written, so setting one leaves the other at 0 in the output.
                    /// </summary>
                    public Int64 LossFrmSpecBusCF { get; set; }

                    public Int64 LossFrmSpecifiedBusCF { get; set; }

                    public Int64 LossFrmLifeInsBusUs115B { get; set; }

                    public Int64 TotalSTCGPTILossCF { get; set; }

                    public Int64 TotalLTCGPTILossCF { get; set; }

                    /// <summary>
                    /// Present in this shape and in the summary rows, but absent from
                    /// CarryFwdLossWithoutSpecBusOSJson.
                    /// </summary>
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// Wrapper over LosssummarydetailJSon; it is omitted when null, and its content is
                /// not summed from the per-year slots here.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleCFLJson.LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class AdjTotBFLossInBFLAJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class TotalLossCFSummaryJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Eight-field summary row shared by five ScheduleCFLJson members. It has no
                /// DateOfFiling and no BroughtFrwrdBusLoss or AmtAdjAccOptTaxUs115BAA_115BA, so
                /// those per-year figures have no place in a summary.
                /// </summary>
                public class LosssummarydetailJSon
                {

                    public Int64 TotalHPPTILossCF { get; set; }

                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }

                    public Int64 LossFrmSpecBusCF { get; set; }

                    public Int64 LossFrmSpecifiedBusCF { get; set; }

                    public Int64 LossFrmLifeInsBusUs115B { get; set; }

                    public Int64 TotalSTCGPTILossCF { get; set; }

                    public Int64 TotalLTCGPTILossCF { get; set; }

                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// Wrapper over the shared summary row; only the wrapper can be omitted, never a
                /// single Int64 inside it.
                /// </summary>
                public class CurrentAYlossJson
                {

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public ITR6_26MainJson.ITRJSon.ScheduleCFLJson.LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }

            /// <summary>
            /// ITRJSon-level counterpart of CurrentYearDistrUnitHolderJson, holding the separate
            /// Losssummarydetail1JSon type.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Same four field names as
            /// ScheduleCFLJson.CurrentYearDistrUnitHolderJson.LossSummaryDetailJson; values must be
            /// copied field by field to move between them.
            /// </summary>
            public class Losssummarydetail1JSon
            {

                public Int64 TotalHPPTILossCF { get; set; }

                public Int64 TotalSTCGPTILossCF { get; set; }

                public Int64 TotalLTCGPTILossCF { get; set; }

                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Wraps Losssummarydetail2JSon, and is omitted when that member is null.
            /// </summary>
            public class BalanceAvlTotalOfEarlierYrJSon
            {

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public ITR6_26MainJson.ITRJSon.Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }

            public partial class Losssummarydetail2JSon
            {

                /// <summary>
                /// These three fields match the first three of
                /// ScheduleCFLJson.LosssummarydetailJSon by name, but the type is separate; each is
                /// always written, as 0 when unset.
                /// </summary>
                public Int64 TotalHPPTILossCF { get; set; }

                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }

                public Int64 LossFrmSpecBusCF { get; set; }
            }
        }
    }
}
