/*
 * Declares the nested data types that Newtonsoft.Json writes and reads for the BFLA and CFL loss
 * schedules under ITRJSon; apart from one serialization rule they hold no logic. ScheduleBFLAJSon
 * and ScheduleCFLJson are the roots. Each of their properties points to a small wrapper class
 * whose single property (IncBFLA, CarryFwdLossDetail or LossSummaryDetail) holds a flat set of
 * long amounts, so the JSON nests as slot, then wrapper key, then amounts. Object-valued
 * properties are left out when null, every long is always written (0 if never set), and
 * DateOfFiling strings are written only when not null or empty.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleBFLAJSon
            {
                /// <summary>
                /// Ignore on a reference-typed property means a null value is left out of the
                /// written JSON instead of appearing as null, and a JSON null read for it is
                /// skipped, so the property stays null. Setting only LTCG10Per, for example, writes
                /// an object holding just LTCG10Per and IncomeOfCurrYrAftCYLABFLA, because the long
                /// is not covered by this rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Stcgdtaarate1JSon STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg10per1JSon LTCG10Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcg20per1JSon LTCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ltcgdtaarate1JSon LTCGDTAARate { get; set; }

                /// <summary>
                /// These three slots use IncBFLAWithPreJSon instead of IncBFLAJSon, so their output
                /// has no BFlossPrevYrUndSameHeadSetoff key; changing the type here adds or removes
                /// that key in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitFrmRaceHorseJson ProfitFrmRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// TotalBFLossSetOff holds totals directly, with no IncBFLA level beneath it;
                /// nothing in these types derives the totals from the per-head amounts, so they are
                /// carried exactly as assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalbflosssetoffJSon TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain long with no attribute is written on every serialization; when the key
                /// is missing from input it stays 0, so after reading, an absent value cannot be
                /// told apart from zero.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// These three nested wrappers exist only to put an IncBFLA level under their slot
                /// name in the JSON; they are nested inside ScheduleBFLAJSon, unlike the wrappers
                /// declared directly under ITRJSon below.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }
                public class ProfitFrmRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }

                }
                public class IncOSDTAAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAWithPreJSon IncBFLA { get; set; }
                }

                /// <summary>
                /// Holds the same amounts as IncBFLAJSon except BFlossPrevYrUndSameHeadSetoff, so
                /// it has four longs, all always written.
                /// </summary>
                public class IncBFLAWithPreJSon
                {
                    /// <summary>
                    /// No PropertyName is given, so each JSON key is the property name exactly as
                    /// spelled; renaming a property changes the key that is written, while
                    /// Newtonsoft matches names on reading without regard to case by default.
                    /// </summary>
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                   


                }
                



            }

            /// <summary>
            /// Wrappers declared at ITRJSon level, each with one IncBFLA property of the five-field
            /// IncBFLAJSon. Of these, Stcgdtaarate1JSon, Ltcg10per1JSon, Ltcg20per1JSon and
            /// Ltcgdtaarate1JSon are the types ScheduleBFLAJSon uses for its STCGDTAARate,
            /// LTCG10Per, LTCG20Per and LTCGDTAARate slots.
            /// </summary>
            public class HP1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Busprofexclspecprof1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Profgainus115b2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Speculationincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Specifiedbusincome1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Class names such as Stcg15per1Jso never reach the JSON; only the names of the
            /// properties that hold these objects become keys, so renaming a class leaves the
            /// output unchanged.
            /// </summary>
            public class Stcg15per1Jso
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcg30per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgapprate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Stcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg10per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcg20per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            public class Ltcgdtaarate1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Profitfrmracehorse1JSon is a separate type from the nested ProfitFrmRaceHorseJson.
            /// That type wraps the four-field IncBFLAWithPreJSon, while this one wraps the
            /// five-field IncBFLAJSon.
            /// </summary>
            public class Profitfrmracehorse1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// Five-field amount set shared by every wrapper at this level;
            /// BFlossPrevYrUndSameHeadSetoff is the one field that IncBFLAWithPreJSon does not
            /// have.
            /// </summary>
            public class IncBFLAJSon
            {
                /// <summary>
                /// Every amount is a whole-number long; a key missing from input reads as 0, and 0
                /// is still written on output.
                /// </summary>
                public long IncOfCurYrUndHeadFromCYLA { get; set; }
                public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                public long BFUnabsorbedDeprSetoff { get; set; }
                public long BFAllUs35Cl4Setoff { get; set; }
                public long IncOfCurYrAfterSetOffBFLosses { get; set; }
            }
            public class TotalbflosssetoffJSon
            {
                /// <summary>
                /// Three totals with no wrapper level. Their key spelling differs from the related
                /// per-head fields, for example TotAllUs35cl4Setoff against BFAllUs35Cl4Setoff, and
                /// the output keeps each spelling exactly as declared.
                /// </summary>
                public long TotBFLossSetoff { get; set; }
                public long TotUnabsorbedDeprSetoff { get; set; }
                public long TotAllUs35cl4Setoff { get; set; }
            }

            /// <summary>
            /// Root of the CFL loss schedule: one slot for each year offset, from the ninth year
            /// back to the current one, four slots suffixed 2021 to 2024, then summary rows. The
            /// year slots use detail types of three widths, and the slot decides which width
            /// applies.
            /// </summary>
            public class ScheduleCFLJson
            {
                /// <summary>
                /// The slots for the ninth through fourth previous years all use
                /// CarryFwdLossDetailSpcfBusJson, so only DateOfFiling and LossFrmSpecifiedBusCF
                /// can appear under them.
                /// </summary>
                [JsonProperty(NullValueHandling=NullValueHandling.Ignore)]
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
                /// The year-suffixed slots use the widest shape, CarryFwdLossDetailJson. It adds
                /// LossFrmSpecBusCF and OthSrcLossRaceHorseCF to the set used by the slots from the
                /// third previous year through the current year.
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
                /// This row, together with AdjTotBFLossInBFLA, CurrentAYloss, CurrentYearLossCF and
                /// TotalLossCFSummary, uses LosssummarydetailJSon, so a field added to that type
                /// appears under all five rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }

                /// <summary>
                /// CurrentYearDistrUnitHolder is the only summary row whose detail type is its own
                /// four-field class, nested inside its wrapper.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                public class CurrentYearLossCFJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                public class CurrentYearDistrUnitHolderJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossSummaryDetailJson LossSummaryDetail { get; set; }

                    /// <summary>
                    /// Has the same four fields as Losssummarydetail1JSon further down. The two are
                    /// distinct types, so a value of one cannot be assigned to a property of the
                    /// other, although both are written under the key LossSummaryDetail with the
                    /// same shape.
                    /// </summary>
                    public class LossSummaryDetailJson
                    {
                        public long TotalHPPTILossCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                }

                /// <summary>
                /// Every year slot uses the wrapper key CarryFwdLossDetail; only the type behind
                /// that key differs from slot to slot.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev8thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev7thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev6thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev5thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }

                public class LossCFFromPrev4thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                }
                //Schedule CFL,Total of Brought Forward Loss or depreciation in earlier years
                public class LossCFFromPrev3rdYearFromAYJson
                {
                    /// <summary>
                    /// From this slot through LossCFCurrentAssmntYear the detail is
                    /// CarryFwdLossWithoutSpecBusOSJson. It has no LossFrmSpecBusCF or
                    /// OthSrcLossRaceHorseCF, but it still carries LossFrmSpecifiedBusCF.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                }
                public class LossCFFromPrev2ndYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                }
                public class LossCFFromPrevYrToAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                }
                /// <summary>
                /// The current-year slot uses the same middle-width shape as the three years before
                /// it, not the wider CarryFwdLossDetailJson of the year-suffixed slots.
                /// </summary>
                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                }
                public class LossCFCurrentAssmntYear2021Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2022Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2023Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                public class LossCFCurrentAssmntYear2024Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                }
                /// <summary>
                /// DateOfFiling is the only string in these detail types and the only member that
                /// is written conditionally; the long amounts after it are written every time.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    public string DateOfFiling { get; set; }
                    //This Section will check DateOfFiling is to be added in Json or not.
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // Before writing a property, Newtonsoft calls a public bool method named
                        // ShouldSerialize plus that property's name and skips the key when the
                        // method returns false. A null or empty DateOfFiling gives false, while a
                        // string of one space is not empty and is written. The check applies only
                        // to writing, so a DateOfFiling present in input is always read.
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public long TotalHPPTILossCF { get; set; }
                    public long BroughtFrwrdBusLoss { get; set; }
                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                }
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }
                    //This Section will check DateOfFiling is to be added in Json or not.
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // These detail classes share no base type, so each one carries its own
                        // copy of the same null-or-empty check.
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// With DateOfFiling null or empty, this class writes a single key,
                    /// LossFrmSpecifiedBusCF, with its value.
                    /// </summary>
                    public long LossFrmSpecifiedBusCF { get; set; }
                }
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }
                    //This Section will check DateOfFiling is to be added in Json or not.
                    public bool ShouldSerializeDateOfFiling()
                    {
                        // Same check as in the other two detail classes; a DateOfFiling set here
                        // is written only when it is not null or empty.
                        if (string.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public long TotalHPPTILossCF { get; set; }
                    public long BroughtFrwrdBusLoss { get; set; }
                    public long AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys. This class
                    /// carries both, while CarryFwdLossDetailSpcfBusJson and
                    /// CarryFwdLossWithoutSpecBusOSJson carry only LossFrmSpecifiedBusCF.
                    /// </summary>
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
                public class TotalOfBFLossesEarlierYrsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class AdjTotBFLossInBFLAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
                public class TotalLossCFSummaryJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }

                }
                /// <summary>
                /// Eight amounts shared by the five summary rows. Compared with
                /// CarryFwdLossDetailJson it has no DateOfFiling, BroughtFrwrdBusLoss or
                /// AmtAdjAccOptTaxUs115BAA_115BA.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public long TotalHPPTILossCF { get; set; }
                    public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public long LossFrmSpecBusCF { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public long LossFrmLifeInsBusUs115B { get; set; }
                    public long TotalSTCGPTILossCF { get; set; }
                    public long TotalLTCGPTILossCF { get; set; }
                    public long OthSrcLossRaceHorseCF { get; set; }
                }
                public class CurrentAYlossJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }

            /// <summary>
            /// Declared at ITRJSon level, outside ScheduleCFLJson. It gives the same JSON shape as
            /// ScheduleCFLJson.CurrentYearDistrUnitHolderJson but is an unrelated C# type.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail1JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Together with Losssummarydetail2JSon, this class reproduces the eight-field
            /// LosssummarydetailJSon shape, again as types separate from those inside
            /// ScheduleCFLJson.
            /// </summary>
            public class BalanceAvlTotalOfEarlierYrJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }
            public class Losssummarydetail2JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// The name of this class differs from ScheduleCFLJson.AdjTotBFLossInBFLAJson only in
            /// letter case. C# treats the two as unrelated classes, and the detail type behind this
            /// one declares fewer fields.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }
            public partial class Losssummarydetail3JSon
            {
                /// <summary>
                /// This declaration carries five of the eight summary amounts. TotalSTCGPTILossCF,
                /// TotalLTCGPTILossCF and OthSrcLossRaceHorseCF are not declared here, so they do
                /// not appear in output written through AdjTotBFLossInBFLAJSon.
                /// </summary>
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }

            }


        }
    }
}
