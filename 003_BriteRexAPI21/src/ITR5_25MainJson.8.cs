/*
 * Declares Newtonsoft.Json data classes that mirror nested JSON sections for loss set-off,
 * year-by-year loss carry-forward, depreciation and allowance balances, ICDS adjustments and
 * undertaking deductions. A caller builds the object tree, and Newtonsoft writes or reads it,
 * using each property name as the JSON key by default. Output shape is steered in two ways:
 * JsonProperty with NullValueHandling.Ignore drops a null object or list, and ShouldSerialize
 * methods drop a date or year string that is null or empty. Every amount is a long auto-property,
 * so it can never be null, starts at 0, and returns exactly what was last assigned; no total or
 * balance is computed from other fields on read.
 */
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleBFLAJson
                {
                    /// <summary>
                    /// There is no JsonProperty attribute here, so under default serializer
                    /// settings an unset value is written as an explicit JSON null rather than
                    /// omitted, unlike the NullValueHandling.Ignore properties further down.
                    /// </summary>
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// IncomeOfCurrYrAftCYLABFLA
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                    public partial class HPBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class BusProfExclSpecProfBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class SpeculativeIncBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class SpecifiedIncBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class STCG15PerBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class STCG20PerBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class STCG30PerBGLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class STCGAppRateBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class STCGDTAARateBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class LTCG10PerBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class LTCG12_5PerBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class LTCG20PerBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class LTCGDTAARateBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class OthSrcExclRaceHorseBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    public partial class OthSrcRaceHorseBFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    public partial class IncOSDTAABFLAJson
                    {
                        /// <summary>
                        /// IncBFLA
                        /// </summary>
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }
                    public partial class TotalBFLossSetOffJson
                    {
                        /// <summary>
                        /// TotBFLossSetoff
                        /// </summary>
                        public long TotBFLossSetoff { get; set; }
                        /// <summary>
                        /// TotUnabsorbedDeprSetoff
                        /// </summary>
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        /// <summary>
                        /// TotAllUs35cl4Setoff
                        /// </summary>
                        public long TotAllUs35cl4Setoff { get; set; }
                    }
                    public partial class IncBFLAJSon
                    {
                        /// <summary>
                        /// IncOfCurYrUndHeadFromCYLA
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        /// <summary>
                        /// BFlossPrevYrUndSameHeadSetoff
                        /// </summary>
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        /// <summary>
                        /// BFUnabsorbedDeprSetoff
                        /// </summary>
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        /// <summary>
                        /// BFAllUs35Cl4Setoff
                        /// </summary>
                        public long BFAllUs35Cl4Setoff { get; set; }
                        /// <summary>
                        /// IncOfCurYrAfterSetOffBFLosses
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    public partial class IncBFLAWithPreJSon
                    {
                        /// <summary>
                        /// IncOfCurYrUndHeadFromCYLA
                        /// </summary>
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        /// <summary>
                        /// BFUnabsorbedDeprSetoff
                        /// </summary>
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        /// <summary>
                        /// BFAllUs35Cl4Setoff
                        /// </summary>
                        public long BFAllUs35Cl4Setoff { get; set; }
                        /// <summary>
                        /// IncOfCurYrAfterSetOffBFLosses
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }
                public partial class ScheduleCFLJson
                {
                    /// <summary>
                    /// LossCFFromPrev9thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev9thYearFromAYJson LossCFFromPrev9thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev8thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev8thYearFromAYJson LossCFFromPrev8thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev7thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev7thYearFromAYJson LossCFFromPrev7thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev6thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev6thYearFromAYJson LossCFFromPrev6thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev5thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev5thYearFromAYJson LossCFFromPrev5thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev4thYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev3rdYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrev2ndYearFromAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                    /// <summary>
                    /// LossCFFromPrevYrToAY
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2021
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2022
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2023
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2024
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2024Json LossCFCurrentAssmntYear2024 { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear2025
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFCurrentAssmntYear2025Json LossCFCurrentAssmntYear2025 { get; set; }
                    /// <summary>
                    /// TotalOfBFLossesEarlierYrs
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    /// <summary>
                    /// These five summary properties carry no NullValueHandling.Ignore, unlike the
                    /// loss-year slots above. Under default settings, leaving one unset writes its
                    /// key with a null value instead of dropping it.
                    /// </summary>
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    /// <summary>
                    /// CurrentAYloss, AdjTotBFLossInBFLA and TotalLossCFSummary all wrap the same
                    /// LosssummarydetailJSon type, so their JSON bodies have identical keys.
                    /// </summary>
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    /// <summary>
                    /// This one wraps its own nested LossSummaryDetailJson, a narrower type than
                    /// the one the three summaries above share.
                    /// </summary>
                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }
                    /// <summary>
                    /// The nested LossSummaryDetailJson of this type has the same seven field names
                    /// as LosssummarydetailJSon but is a distinct type, so values must be copied
                    /// field by field between the two.
                    /// </summary>
                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    public partial class CurrentYearLossCFJson
                    {
                        /// <summary>
                        /// This resolves to the LossSummaryDetailJson nested just below. C# names
                        /// are case-sensitive, so LosssummarydetailJSon is a different type, and
                        /// the nested name is found first inside this class.
                        /// </summary>
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        public partial class LossSummaryDetailJson
                        {
                            /// <summary>
                            /// An unset amount stays 0, and in the JSON a 0 looks the same as a
                            /// zero that was set on purpose.
                            /// </summary>
                            public long TotalHPPTILossCF { get; set; }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public long LossFrmSpecBusCF { get; set; }
                            /// <summary>
                            /// LossFrmSpecBusCF above and LossFrmSpecifiedBusCF here differ only
                            /// slightly in name but are separate JSON keys; swapping them moves an
                            /// amount into the other field without any error.
                            /// </summary>
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                    public partial class CurrentYearDistrUnitHolderJson
                    {
                        /// <summary>
                        /// This is a second type named LossSummaryDetailJson, scoped to this class.
                        /// It is unrelated to the one inside CurrentYearLossCFJson, and neither can
                        /// be assigned to the other.
                        /// </summary>
                        public LossSummaryDetailJson LossSummaryDetail { get; set; }

                        public partial class LossSummaryDetailJson
                        {
                            /// <summary>
                            /// This summary carries house-property, short-term, long-term and
                            /// race-horse amounts, without the business-loss fields of its sibling
                            /// in CurrentYearLossCFJson.
                            /// </summary>
                            public long TotalHPPTILossCF { get; set; }
                            public long TotalSTCGPTILossCF { get; set; }
                            public long TotalLTCGPTILossCF { get; set; }
                            public long OthSrcLossRaceHorseCF { get; set; }
                        }
                    }
                    public partial class LossCFFromPrev9thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev8thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev7thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }

                    }
                    public partial class LossCFFromPrev6thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev5thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev4thYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev3rdYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrev2ndYearFromAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFFromPrevYrToAYJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYearJson
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYear2021Json
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYear2022Json
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYear2023Json
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYear2024Json
                    {
                        /// <summary>
                        /// CarryFwdLossDetail
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class LossCFCurrentAssmntYear2025Json
                    {
                        /// <summary>
                        /// Which amounts a year can report depends on its slot. The 2022 to 2025
                        /// slots use CarryFwdLossDetailJson, the widest shape. The 2nd-prior-year,
                        /// previous-year, current and 2021 slots use
                        /// CarryFwdLossWithoutSpecBusOSJson. The 3rd to 9th prior-year slots use
                        /// CarryFwdLossDetailSpcfBusJson, which holds a single amount.
                        /// </summary>
                        public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
                    }
                    public partial class CarryFwdLossWithoutSpecBusOSJson
                    {
                        /// <summary>
                        /// Held as plain text; no parsing or format check happens, so whatever
                        /// string is assigned is what gets written.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// During serialization Newtonsoft looks for a public bool method named
                        /// ShouldSerialize followed by the property name, and calls it before
                        /// writing DateOfFiling. A false result drops the key. If the property is
                        /// renamed without renaming this method, the serializer no longer finds it
                        /// and writes the field as usual. Reading JSON is not affected.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            // Both null and "" suppress the key. A whitespace-only value such as "
                            // " is not empty by this test, so it is still written.
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            // Any other string reaches the output unchanged, whether or not it is
                            // a valid date.
                            return true;
                        }
                        /// <summary>
                        /// Amounts are long, so NullValueHandling has nothing to act on here; an
                        /// unassigned amount is serialized as 0.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        /// <summary>
                        /// The same key name appears in CarryFwdLossDetailJson and in
                        /// ScheduleUDJson rows. These are independent stored values with no link
                        /// between them.
                        /// </summary>
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        /// <summary>
                        /// This shape has no LossFrmSpecBusCF or OthSrcLossRaceHorseCF, both of
                        /// which CarryFwdLossDetailJson has. A year placed in a slot of this type
                        /// cannot carry those two amounts.
                        /// </summary>
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }

                    }
                    public partial class CarryFwdLossDetailSpcfBusJson
                    {
                        /// <summary>
                        /// Optional date handled the same way as in
                        /// CarryFwdLossWithoutSpecBusOSJson.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same rule as the method in CarryFwdLossWithoutSpecBusOSJson: null or ""
                        /// omits the key, and the method name must track the property name.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            return true;
                        }

                        /// <summary>
                        /// This is the only amount in this shape, so the 3rd to 9th prior-year
                        /// slots report this figure and, at most, a date.
                        /// </summary>
                        public long LossFrmSpecifiedBusCF { get; set; }

                    }

                    public partial class CarryFwdLossDetailJson
                    {
                        /// <summary>
                        /// This is the widest carry-forward shape. It holds every amount of the two
                        /// narrower shapes, plus LossFrmSpecBusCF and OthSrcLossRaceHorseCF.
                        /// </summary>
                        public string DateOfFiling { get; set; }
                        public long TotalHPPTILossCF { get; set; }
                        public long BrtFwdBusLoss { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        /// <summary>
                        /// Keep this distinct from LossFrmSpecifiedBusCF two lines down; the two
                        /// keys differ by a few letters and are easy to mix up when mapping values.
                        /// </summary>
                        public long LossFrmSpecBusCF { get; set; }
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        /// <summary>
                        /// This race-horse amount exists only in this carry-forward shape, so it
                        /// appears for the 2022 to 2025 slots and no others.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }

                    }

                    public partial class TotalOfBFLossesEarlierYrsJson
                    {
                        /// <summary>
                        /// LossSummaryDetail
                        /// </summary>
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public partial class AdjTotBFLossInBFLAJson
                    {
                        /// <summary>
                        /// LossSummaryDetail
                        /// </summary>
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }

                    public partial class TotalLossCFSummaryJson
                    {
                        /// <summary>
                        /// LossSummaryDetail
                        /// </summary>
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                    public partial class LosssummarydetailJSon
                    {
                        /// <summary>
                        /// Four wrapper types share this shape: TotalOfBFLossesEarlierYrsJson,
                        /// AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and CurrentAYlossJson.
                        /// Adding or renaming a field here changes all four JSON sections at once.
                        /// </summary>
                        public long TotalHPPTILossCF { get; set; }
                        public long BusLossOthThanSpecLossCF { get; set; }
                        public long LossFrmSpecBusCF { get; set; }
                        /// <summary>
                        /// As in the other summaries, LossFrmSpecBusCF and LossFrmSpecifiedBusCF
                        /// are separate keys, not aliases.
                        /// </summary>
                        public long LossFrmSpecifiedBusCF { get; set; }
                        public long TotalSTCGPTILossCF { get; set; }
                        public long TotalLTCGPTILossCF { get; set; }
                        /// <summary>
                        /// The value is stored as given. Nothing here checks it against the
                        /// per-year carry-forward amounts that are meant to feed such totals.
                        /// </summary>
                        public long OthSrcLossRaceHorseCF { get; set; }
                    }
                    public partial class CurrentAYlossJson
                    {
                        /// <summary>
                        /// LossSummaryDetail
                        /// </summary>
                        public LosssummarydetailJSon LossSummaryDetail { get; set; }
                    }
                }
                public partial class ITRScheduleUDJson
                {
                    /// <summary>
                    /// The year is kept as free text with no format check.
                    /// </summary>
                    public string CurrAssYr { get; set; }

                    /// <summary>
                    /// These two balances are plain stored values, with no link to the rows in
                    /// ScheduleUD or to the totals below.
                    /// </summary>
                    public long CurBalCFNY { get; set; }

                    public long CurAllowBalCFNY { get; set; }

                    /// <summary>
                    /// A null list drops the ScheduleUD key entirely, but an empty list is still
                    /// written as []. To make the key absent, leave the list null rather than
                    /// empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ScheduleUDJson> ScheduleUD { get; set; }

                    /// <summary>
                    /// The totals are stored auto-properties, not sums over ScheduleUD. Adding a
                    /// row with AmtBFUD 1000 leaves TotBFUDepritAmt at whatever was last assigned,
                    /// so the caller must update both.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }

                    public long TotAdjustAccTax115BADAmt { get; set; }

                    /// <summary>
                    /// This total, like the others, is not summed from the rows' AmtDeprSOCY
                    /// values; it holds whatever was last assigned.
                    /// </summary>
                    public long TotCurYrdepritSetoffInc { get; set; }

                    public long TotDepritBalCFNY { get; set; }

                    /// <summary>
                    /// The allowance totals follow the same rule: TotBFUAllowAmt and
                    /// TotCurYrAllowSetoffInc are set independently of AmtBFUAllow and AmtAllowSOCY
                    /// in the rows.
                    /// </summary>
                    public long TotBFUAllowAmt { get; set; }

                    public long TotCurYrAllowSetoffInc { get; set; }

                    /// <summary>
                    /// This grand balance is kept separately from TotDepritBalCFNY and
                    /// CurAllowBalCFNY, with no relation among them enforced here.
                    /// </summary>
                    public long TotalBalCFNY { get; set; }

                    public partial class ScheduleUDJson
                    {
                        /// <summary>
                        /// Rows are serialized in list order, so the order of the list is the order
                        /// of the years in the output. Nothing here sorts the rows or rejects a
                        /// repeated year.
                        /// </summary>
                        public string AssYr { get; set; }
                        public long AmtBFUD { get; set; }
                        /// <summary>
                        /// This key name also appears in the carry-forward loss shapes; each copy
                        /// is stored independently.
                        /// </summary>
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        /// <summary>
                        /// The balance is stored, not derived. With AmtBFUD 1000 and AmtDeprSOCY
                        /// 400, BalCFNY stays 0 until a caller sets it, for example to 600.
                        /// </summary>
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        /// <summary>
                        /// This is the allowance counterpart of BalCFNY and is likewise not
                        /// computed from AmtBFUAllow and AmtAllowSOCY.
                        /// </summary>
                        public long AllowBalCFNY { get; set; }
                    }
                }
                public partial class ScheduleICDSJson
                {
                    /// <summary>
                    /// Each of the ten ICDS slots is dropped from the output when null, so only the
                    /// slots a caller fills appear. All ten share the ICDSinfoJson shape.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                    /// <summary>
                    /// Like its siblings, this slot is only written when a caller has assigned an
                    /// ICDSinfoJson instance to it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    /// <summary>
                    /// This is the last of the ten optional slots; TotalNetAmtDetl below is not
                    /// optional in the same way.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ProvAssetsDetl { get; set; }

                    /// <summary>
                    /// There is no NullValueHandling.Ignore here, so under default settings this
                    /// key is written as null when unset, even when all ten slots above are
                    /// omitted.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }


                        public partial class TotalNetAmtDetlJson
                    {
                        /// <summary>
                        /// The total type has no NetEffect field, unlike ICDSinfoJson. Its two
                        /// figures are stored as assigned, not summed from the slots above.
                        /// </summary>
                        public long IncreaseInProfit { get; set; }

                        /// <summary>
                        /// With slots of DecreaseInProfit 100 and 250, this stays 0 unless the
                        /// caller sets 350 itself.
                        /// </summary>
                        public long DecreaseInProfit { get; set; }
                    }
                }
                public partial class ICDSinfoJson
                {
                    /// <summary>
                    /// ICDSinfoJson is declared at the ITR5Json level rather than inside
                    /// ScheduleICDSJson, so it is named directly as the type of all ten slots.
                    /// </summary>
                    public long IncreaseInProfit { get; set; }

                    public long DecreaseInProfit { get; set; }

                    /// <summary>
                    /// NetEffect is stored independently. Setting IncreaseInProfit 500 and
                    /// DecreaseInProfit 200 leaves NetEffect at 0 until it is assigned, and nothing
                    /// here checks that the three figures agree.
                    /// </summary>
                    public long NetEffect { get; set; }
                }
                public partial class Schedule10AAJson
                {
                    /// <summary>
                    /// The deduction sits four levels deep: DeductSEZ, then DedUs10Detail, then
                    /// Undertaking, then the per-year list. A caller must create each level before
                    /// setting the list, or the path stays null.
                    /// </summary>
                    public DeductSEZJson DeductSEZ { get; set; }

                    public partial class DeductSEZJson
                    {
                        /// <summary>
                        /// There is no NullValueHandling.Ignore on this chain, so under default
                        /// settings an unset level is written as null instead of being dropped.
                        /// </summary>
                        public DedUs10DetailJson DedUs10Detail { get; set; }

                        public partial class DedUs10DetailJson
                        {
                            /// <summary>
                            /// The Undertaking wrapper exists only to hold the per-year list, which
                            /// gives the JSON an extra object layer between the detail and its
                            /// rows.
                            /// </summary>
                            public UndertakingJson Undertaking { get; set; }
                            /// <summary>
                            /// This total is a stored figure, not the sum of the DedUs10Sub values
                            /// in the list below.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }


                            public partial class UndertakingJson
                            {
                                /// <summary>
                                /// Unlike ScheduleUD above, this list has no NullValueHandling
                                /// attribute, so under default settings a null list is written as
                                /// JSON null rather than omitted; an empty list is written as [].
                                /// </summary>
                                public System.Collections.Generic.List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                public partial class DedFromUndertakingWithAyJson
                                {
                                    /// <summary>
                                    /// The year label is free text; an empty value is removed from
                                    /// the output by the method below.
                                    /// </summary>
                                    public string AssmtYrUnit { get; set; }
                                    /// <summary>
                                    /// Newtonsoft calls this by naming convention before writing
                                    /// AssmtYrUnit, and a false result omits the key. It must be
                                    /// renamed along with the property, and it has no effect when
                                    /// reading.
                                    /// </summary>
                                    public bool ShouldSerializeAssmtYrUnit()
                                    {
                                        // Null and "" both suppress the key, while a
                                        // whitespace-only label such as " " is still written.
                                        if (string.IsNullOrEmpty(AssmtYrUnit))
                                            return false;
                                        // Any other label is written as given, with no year-format
                                        // check.
                                        return true;
                                    }
                                    /// <summary>
                                    /// The amount is still written when AssmtYrUnit is omitted, so
                                    /// a row can appear with a deduction but no year label.
                                    /// </summary>
                                    public long DedUs10Sub { get; set; }
                                }
                            }
                        }
                    }
                }
                public partial class Schedule80GJson
                {
                    /// <summary>
                    /// Don100Percent
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }
                }

            }
        }
    }
}
