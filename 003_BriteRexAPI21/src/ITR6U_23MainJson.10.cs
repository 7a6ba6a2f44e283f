/*
 * Defines plain data classes that Newtonsoft.Json turns into a nested JSON document and reads
 * back. The classes hold amounts and a few strings and contain no logic apart from three
 * ShouldSerialize methods. Each property name is also its JSON key, so renaming a property renames
 * the key. Reference-typed properties marked with NullValueHandling.Ignore are left out when null.
 * Int64 properties have no such mark, so they are always written, as 0 if never set. All types are
 * nested in the partial ITRJSon inside the partial ITR6U_23MainJson, so members added in other
 * files join the same classes.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {

            /// <summary>
            /// Ltcg10per1JSon and the three classes after it have the same shape: a single IncBFLA
            /// object. When IncBFLA is null, a wrapper serializes as {} instead of writing
            /// "IncBFLA": null.
            /// </summary>
            public class Ltcg10per1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// This class has the same single-property shape as Ltcg10per1JSon but is a separate
            /// type, so changing one of the four wrappers does not change the others.
            /// </summary>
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
            public class Profitfrmracehorse1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAJSon IncBFLA { get; set; }
            }

            /// <summary>
            /// Holds five Int64 amounts and computes none of them. IncOfCurYrAfterSetOffBFLosses is
            /// not derived from the other four here, so the caller has to set it. With nothing set,
            /// the object is written as five keys that are each 0.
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
            /// Holds three totals that this class neither sums nor checks against any IncBFLAJSon
            /// values. The caller fills all three, and each is written even when it is 0.
            /// </summary>
            public class TotalbflosssetoffJSon
            {
                public Int64 TotBFLossSetoff { get; set; }
                public Int64 TotUnabsorbedDeprSetoff { get; set; }
                public Int64 TotAllUs35cl4Setoff { get; set; }
            }
            /// <summary>
            /// Every slot below is optional: a null slot is dropped from the output, so the caller
            /// only builds the years it has data for. Which carry-forward detail type a slot uses
            /// depends on its age. The 9th to 5th previous years use the one-amount
            /// CarryFwdLossDetailSpcfBusJson. The 4th previous year through the previous year use
            /// CarryFwdLossWithoutSpecBusOSJson. The current year and the 2021, 2022 and 2023 slots
            /// use the full CarryFwdLossDetailJson.
            /// </summary>
            public class ScheduleCFLJson
            {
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
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                /// <summary>
                /// The type here is the nested AdjTotBFLossInBFLAJson. The outer
                /// AdjTotBFLossInBFLAJSon differs only in letter case and is a different type, so a
                /// value of that type cannot be assigned here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                /// <summary>
                /// Uses the nested CurrentAYlossJson, not the outer CurrentAYlossJSon, which has
                /// the same name apart from letter case. The two wrap different detail classes.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
                /// <summary>
                /// Unlike the other summary slots, this one carries the four-amount detail nested
                /// inside CurrentYearDistrUnitHolderJson, not the eight-amount
                /// LosssummarydetailJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }


                /// <summary>
                /// Wraps the shared eight-amount LosssummarydetailJSon. If that class changes, this
                /// slot and the four other slots that use it change with it.
                /// </summary>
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
                    /// This name differs from LosssummarydetailJSon only in letter case and
                    /// nesting. Inside CurrentYearDistrUnitHolderJson it refers to this four-amount
                    /// class, and the property above it is typed with it.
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
                /// The five wrappers from here through the 5th previous year are identical. Each
                /// produces {"CarryFwdLossDetail": {...}}, or {} when the detail is null.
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

                /// <summary>
                /// The four wrappers from here through LossCFFromPrevYrToAYJson share
                /// CarryFwdLossWithoutSpecBusOSJson, so a field added to that class shows up in all
                /// four year slots.
                /// </summary>
                public class LossCFFromPrev4thYearFromAYJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                }
                public class LossCFFromPrev3rdYearFromAYJson
                {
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
                /// This wrapper and the 2021, 2022 and 2023 wrappers after it all carry the full
                /// CarryFwdLossDetailJson with its ten amounts.
                /// </summary>
                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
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
                /// <summary>
                /// Has eight amounts, compared with ten in CarryFwdLossDetailJson. LossFrmSpecBusCF
                /// and OthSrcLossRaceHorseCF are absent, so slots using this type never emit those
                /// keys.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {

                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls ShouldSerialize plus the property name before it
                    /// writes that property. For DateOfFiling null or "", the method returns false
                    /// and the key is left out. A value such as " " is not empty, so it is still
                    /// written. Reading JSON does not use this method, so a supplied DateOfFiling
                    /// is always read in.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                }
                /// <summary>
                /// Produces at most two keys. For example, with DateOfFiling "" and
                /// LossFrmSpecifiedBusCF 500, the output is {"LossFrmSpecifiedBusCF":500}.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Uses the same null-or-empty rule as CarryFwdLossWithoutSpecBusOSJson, so an
                    /// unset date is dropped rather than written as null.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                }
                /// <summary>
                /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate keys, each written on
                /// its own. Setting one leaves the other at 0.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Applies the same rule as in the other two carry-forward classes: a null or
                    /// empty DateOfFiling leaves the key out, and the ten amounts are written
                    /// regardless.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    { if (string.IsNullOrEmpty(DateOfFiling)) return false; else return true; }
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }
                /// <summary>
                /// This wrapper, AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson, CurrentAYlossJson
                /// and CurrentYearLossCFJson all hold LosssummarydetailJSon. None of them adds up
                /// the year slots, so the caller supplies these totals.
                /// </summary>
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
                /// Has eight amounts and no DateOfFiling, so it has no conditional keys. All eight
                /// are written every time.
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
                public class CurrentAYlossJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }


            /// <summary>
            /// The classes from here down to Losssummarydetail6JSonJSon are outer counterparts of
            /// the summary types nested in ScheduleCFLJson. Each numbered detail class is its own
            /// type, even where the fields match another class, so editing one leaves the rest
            /// unchanged.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Has the same four amounts as the nested
            /// CurrentYearDistrUnitHolderJson.LossSummaryDetailJson but is not interchangeable with
            /// it in C#.
            /// </summary>
            public class Losssummarydetail1JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }
            public class BalanceAvlTotalOfEarlierYrJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Losssummarydetail2JSon through Losssummarydetail5JSon repeat the eight amounts of
            /// LosssummarydetailJSon, so a JSON object from any of them reads into any of the
            /// others.
            /// </summary>
            public class Losssummarydetail2JSon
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
            public class AdjTotBFLossInBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }
            public class Losssummarydetail3JSon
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
            public class CurrentAYlossJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }

            public class Losssummarydetail4JSon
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
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }
            public class Losssummarydetail5JSon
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
            /// This outer class differs from the nested
            /// ScheduleCFLJson.CurrentYearDistrUnitHolderJson only in letter case, and it wraps
            /// Losssummarydetail6JSonJSon.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }
            public class Losssummarydetail6JSonJSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// CurrAssYr has no null handling, so a null value is written as "CurrAssYr": null. A
            /// null ScheduleUD is left out, while an empty list is written as []. The Tot amounts
            /// and CurBalCFNY are not computed from the rows, so the caller keeps them in step with
            /// the list.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                public string CurrAssYr { get; set; }
                public Int64 CurBalCFNY { get; set; }
                public Int64 CurAllowBalCFNY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                public Int64 TotBFUDepritAmt { get; set; }
                public Int64 TotAmtAdjOptTaxUs115BAA { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }
                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }
                public Int64 TotalBalCFNY { get; set; }
            }
            /// <summary>
            /// Represents a single row in the ScheduleUD list. AssYr is written even when null, and
            /// the six amounts are written even when 0. No per-row balance is derived here: BalCFNY
            /// and AllowBalCFNY are set by the caller.
            /// </summary>
            public class ScheduleUDJSon
            {
                public string AssYr { get; set; }
                public Int64 AmtBFUD { get; set; }
                public Int64 AmtAdjOptTaxUs115BAA { get; set; }
                public Int64 AmtDeprSOCY { get; set; }
                public Int64 BalCFNY { get; set; }
                public Int64 AmtBFUAllow { get; set; }
                public Int64 AmtAllowSOCY { get; set; }
                public Int64 AllowBalCFNY { get; set; }
            }

            /// <summary>
            /// Holds twelve Int64 amounts that are always written. TotalNetAmt and
            /// TotalNetAmtNegative are separate fields, and neither is computed from the ten items
            /// above them.
            /// </summary>
            public class ScheduleICDSJson
            {

                public Int64 AccPolicyAmt { get; set; }
                public Int64 InventoriesValue { get; set; }
                public Int64 ConstContractsAmt { get; set; }
                public Int64 RevenueRcgAmt { get; set; }
                public Int64 TangibleFixedAsset { get; set; }
                public Int64 ForeignExgRates { get; set; }
                public Int64 GovtGrants { get; set; }
                public Int64 Securities { get; set; }
                public Int64 BorrowingCosts { get; set; }
                public Int64 ProvAssets { get; set; }
                public Int64 TotalNetAmt { get; set; }
                public Int64 TotalNetAmtNegative { get; set; }


            }

            /// <summary>
            /// Leads to a chain of objects: Schedule10AAJSon, DeductSEZ, DedUs10Detail, Undertaking
            /// and then the list. A null at any of the first three levels drops that key and
            /// everything under it.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }
            public class DeductSEZJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }
            public class DedUs10DetailJSon
            {
                /// <summary>
                /// Carries no null handling, unlike the levels above. A null Undertaking is
                /// therefore written as "Undertaking": null rather than being left out.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }
                /// <summary>
                /// Is written as its own value and is not summed from the DedUs10Sub entries in the
                /// list.
                /// </summary>
                public Int64 TotalDedUs10Sub { get; set; }
                public class UndertakingJSon
                {

                    /// <summary>
                    /// A null list is left out of the output, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

                    public class DedFromUndertakingWithAyJSon
                    {
                        /// <summary>
                        /// Is written even when null, because it has no null handling. DedUs10Sub
                        /// defaults to 0.
                        /// </summary>
                        public string AssmtYrUnit { get; set; }
                        public Int64 DedUs10Sub { get; set; }
                    }
                }
            }
            public partial class Schedule80GJSon
            {
                /// <summary>
                /// Adds two properties to the partial Schedule80GJSon; other parts of the same
                /// class can add more. Each of the two is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
            }
        }
    }
}
