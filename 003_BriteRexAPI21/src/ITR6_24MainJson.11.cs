/*
 * Defines the nested classes that Newtonsoft.Json writes to and reads from JSON for the IncBFLA
 * wrappers, the ScheduleCFL carry-forward tree, the ScheduleUD rows and the ScheduleICDS details,
 * all inside ITR6_24MainJson.ITRJSon. No values are computed here. Each class only holds
 * properties, and the JSON shape comes from property names, nesting and two serialization
 * controls. Properties that hold objects carry NullValueHandling.Ignore, so an unset branch is
 * left out of the output. Int64 amounts are always written, as 0 when unset under default
 * settings. Three carry-forward detail classes add ShouldSerializeDateOfFiling so that a blank
 * filing date is omitted rather than written.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon {
            /// <summary>
            /// Stcg30per1JSon and the six wrappers that follow have the same shape: one IncBFLAJSon
            /// under the key IncBFLA. For example, new Stcg30per1JSon() serializes as {} because
            /// IncBFLA is null and ignored. After IncBFLA = new IncBFLAJSon() it serializes as
            /// {"IncBFLA":{...}} with all five amounts written as 0.
            /// </summary>
            public class Stcg30per1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// The class name never appears in the JSON, only the property name IncBFLA does.
            /// Renaming the class leaves the output unchanged, while renaming the property changes
            /// the key.
            /// </summary>
            public class Stcgapprate1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            public class Stcgdtaarate1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// Same single-property shape as the STCG wrappers above. Because these are separate
            /// types, an instance of one cannot be assigned where another is expected, even though
            /// the contents match.
            /// </summary>
            public class Ltcg10per1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcg20per1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            public class Ltcgdtaarate1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// Same shape as the other wrappers. IncBFLA is referenced through ITRJSon, so it
            /// resolves to the same IncBFLAJSon type used by every wrapper in this group.
            /// </summary>
            public class Profitfrmracehorse1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.IncBFLAJSon IncBFLA { get; set; }
            }
            /// <summary>
            /// Holds five Int64 amounts with no attributes, so all five keys appear whenever an
            /// instance is serialized, even when every value is 0. Nothing here ties
            /// IncOfCurYrAfterSetOffBFLosses to the other four values. Any consistency between them
            /// must come from the code that fills this object.
            /// </summary>
            public class IncBFLAJSon {
                public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }
                public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }
                public Int64 BFUnabsorbedDeprSetoff { get; set; }
                public Int64 BFAllUs35Cl4Setoff { get; set; }
                public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
            }
            /// <summary>
            /// Holds three plain totals. Nothing here sums them from IncBFLAJSon instances, so they
            /// keep whatever values the caller assigns.
            /// </summary>
            public class TotalbflosssetoffJSon
            {
                public Int64 TotBFLossSetoff { get; set; }
                public Int64 TotUnabsorbedDeprSetoff { get; set; }
                public Int64 TotAllUs35cl4Setoff { get; set; }
            }
            /// <summary>
            /// Every property is an object marked NullValueHandling.Ignore, so the JSON holds only
            /// the year rows and summaries the caller actually set. An empty ScheduleCFLJson
            /// serializes as {}. The year properties use three different detail types, which
            /// decides the keys each row can emit.
            /// </summary>
            public class ScheduleCFLJson
            {
                /// <summary>
                /// The six oldest rows, from the 9th year back to the 4th, wrap
                /// CarryFwdLossDetailSpcfBusJson. That type carries only DateOfFiling and
                /// LossFrmSpecifiedBusCF, so no other amount can be written for these years.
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
                /// <summary>
                /// From the 3rd year through LossCFCurrentAssmntYear, rows switch to
                /// CarryFwdLossWithoutSpecBusOSJson. That type adds house-property, business, STCG
                /// and LTCG amounts but lacks LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                /// <summary>
                /// The four year-numbered rows wrap CarryFwdLossDetailJson, the widest detail type,
                /// which holds ten amounts.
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
                /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss, CurrentYearLossCF
                /// and TotalLossCFSummary all wrap the same eight-field LosssummarydetailJSon. A
                /// field added there appears in all five.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAYlossJson CurrentAYloss { get; set; }
                /// <summary>
                /// This is the only summary here that uses the four-field nested
                /// LossSummaryDetailJson rather than LosssummarydetailJSon. It therefore never
                /// writes the business or life-insurance amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
                /// <summary>
                /// Wraps LosssummarydetailJSon under the key LossSummaryDetail, the same key every
                /// summary wrapper in this schedule uses.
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
                    /// C# is case-sensitive, so this LossSummaryDetailJson is a different type from
                    /// the eight-field LosssummarydetailJSon. Inside
                    /// CurrentYearDistrUnitHolderJson, the name LossSummaryDetailJson refers to
                    /// this four-field class.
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
                /// Each year wrapper holds a single property named CarryFwdLossDetail. The JSON key
                /// is the same for every year, and only the detail type behind it varies.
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
                /// <summary>
                /// This is the first of the four wrappers that use
                /// CarryFwdLossWithoutSpecBusOSJson.
                /// </summary>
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
                public class LossCFCurrentAssmntYearJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                }
                /// <summary>
                /// This is the first of the four year-numbered wrappers that use the full
                /// CarryFwdLossDetailJson.
                /// </summary>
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
                /// Has eight Int64 amounts plus an optional date. Compared with
                /// CarryFwdLossDetailJson, it has no LossFrmSpecBusCF or OthSrcLossRaceHorseCF, so
                /// those keys never appear for rows of this type.
                /// </summary>
                public class CarryFwdLossWithoutSpecBusOSJson
                {
                    /// <summary>
                    /// Stored as text with no format check. Whatever non-empty string is set is
                    /// written unchanged.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by the name ShouldSerialize plus the
                    /// property name and calls it before writing DateOfFiling. It returns false for
                    /// null or "", so the key is omitted, and any other string, even one made of
                    /// spaces, is written. If the property is renamed without also renaming this
                    /// method, the suppression stops. The method has no effect on reading, so
                    /// DateOfFiling stays null when the key is missing from the input.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// These amounts have no ShouldSerialize method and no ignore attribute, so
                    /// each is written as 0 when unset.
                    /// </summary>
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
                /// Holds only a filing date and LossFrmSpecifiedBusCF. This is the detail type used
                /// by the six oldest carry-forward years.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Applies the same rule as the other ShouldSerializeDateOfFiling methods: null
                    /// or "" is omitted, and any other string is written.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                }
                /// <summary>
                /// This is the widest carry-forward detail, with ten Int64 amounts and an optional
                /// date.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }
                    /// <summary>
                    /// Applies the same rule as the other ShouldSerializeDateOfFiling methods: null
                    /// or "" is omitted, and any other string is written.
                    /// </summary>
                    public bool ShouldSerializeDateOfFiling()
                    {
                        if (String.IsNullOrEmpty(DateOfFiling))
                            return false;
                        else
                            return true;
                    }
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwrdBusLoss { get; set; }
                    public Int64 AmtAdjAccOptTaxUs115BAA_115BA { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate properties and
                    /// separate JSON keys. Setting one does not change the other.
                    /// </summary>
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }
                /// <summary>
                /// Wraps LosssummarydetailJSon. Like every summary here, it is omitted when
                /// LossSummaryDetail is null and written with all eight keys once the detail is
                /// set.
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
                /// Has eight amounts and no date. It carries both LossFrmSpecBusCF and
                /// LossFrmSpecifiedBusCF, but not the BroughtFrwrdBusLoss or
                /// AmtAdjAccOptTaxUs115BAA_115BA found in the year detail types.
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
                /// Has the same wrapper shape as the other summaries in ScheduleCFLJson.
                /// </summary>
                public class CurrentAYlossJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }
            /// <summary>
            /// This class and the classes down to Losssummarydetail6JSonJSon sit directly in
            /// ITRJSon, beside ScheduleCFLJson rather than inside it. Several of their names differ
            /// from the nested types only by "JSon" versus "Json", and because C# is case-sensitive
            /// they are distinct types.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Has the same four fields as CurrentYearDistrUnitHolderJson.LossSummaryDetailJson.
            /// Because the types differ, moving data between them requires copying each field.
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
            /// Has the same eight fields, in the same order, as LosssummarydetailJSon, but the two
            /// are not interchangeable types.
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
            /// <summary>
            /// Differs from ScheduleCFLJson.AdjTotBFLossInBFLAJson only in letter case and in
            /// wrapping Losssummarydetail3JSon. Referring to AdjTotBFLossInBFLAJSon inside
            /// ScheduleCFLJson picks this outer type.
            /// </summary>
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
            /// <summary>
            /// Differs from the nested CurrentAYlossJson only in letter case. It wraps
            /// Losssummarydetail4JSon, which has the same eight amounts.
            /// </summary>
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
            /// <summary>
            /// Pairs with Losssummarydetail5JSon. The shape matches
            /// ScheduleCFLJson.TotalLossCFSummaryJson.
            /// </summary>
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
            /// Pairs with the four-field Losssummarydetail6JSonJSon. The shape matches the nested
            /// CurrentYearDistrUnitHolderJson.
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
            /// CurrAssYr has no ignore attribute, so under default settings a null value is written
            /// as null rather than omitted. ScheduleUD is omitted only when it is null, and an
            /// empty list is written as []. The Tot and Cur fields are not derived from the rows
            /// here, so they hold whatever the caller sets, even if that disagrees with the list.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                public string CurrAssYr { get; set; }
                public Int64 CurBalCFNY { get; set; }
                public Int64 CurAllowBalCFNY { get; set; }
                /// <summary>
                /// Each list element is written as a full ScheduleUDJSon object, in list order.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                /// <summary>
                /// These totals are independent of the rows. For example, with two rows whose
                /// AmtBFUD values are 100 and 50, TotBFUDepritAmt stays 0 unless the caller sets it
                /// to 150.
                /// </summary>
                public Int64 TotBFUDepritAmt { get; set; }
                public Int64 TotAmtAdjOptTaxUs115BAA { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }
                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }
                public Int64 TotalBalCFNY { get; set; }
            }
            /// <summary>
            /// This is one ScheduleUD row. AssYr is free text with no format or duplicate check
            /// across rows, and all seven amounts are always written.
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
            public partial class ScheduleICDSJson
            {
                /// <summary>
                /// ScheduleICDSJson is partial, so further members can be declared elsewhere in
                /// ITRJSon. The five properties here share the ICDSinfoJson type, and each is
                /// omitted from the JSON when it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson InventoriesValueDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
            }
        }

    }
}
