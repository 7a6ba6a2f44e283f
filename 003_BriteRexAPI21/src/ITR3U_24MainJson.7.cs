/*
 * Defines, as classes serialized by Newtonsoft.Json, the shapes of three schedules nested in
 * ITRJSon: the current-year loss set-off schedule, the brought-forward loss set-off schedule and
 * the carry-forward loss schedule. The classes only hold data: the program fills their long
 * amounts and strings, and Json.NET turns the tree into JSON. Output is trimmed in two ways.
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a reference property whose
 * value is null. Each ShouldSerialize<Name> method, which Json.NET finds by name, drops its paired
 * property when it holds zero, or an empty string for BFLAEditFlag. A reader of the resulting JSON
 * must therefore treat a missing amount as zero and a missing block as absent.
 */
using System;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// When the total set-off block is null it is left out of the JSON, not written as
                /// null. LossRemAftSetOff below follows the same rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Each of these wrappers stands for one income head and holds a single IncCYLA
                /// breakdown, so the JSON takes the shape HeadName: { IncCYLA: {...} }.
                /// ScheduleBFLAJSon declares its own SalaryJSon, OthSrcExclRaceHorseJson and
                /// IncOSDTAAJson, and those are separate types from these.
                /// </summary>
                public class SalaryJSon { public IncCYLAJson IncCYLA { get; set; } }
                public class HPJSon { public IncCYLAJson IncCYLA { get; set; } }
                public class BusProfExclSpecProfJson { public IncCYLAJson IncCYLA { get; set; } }
                public class SpeculativeIncJSon { public IncCYLAJson IncCYLA { get; set; } }
                public class SpecifiedIncJSon { public IncCYLAJson IncCYLA { get; set; } }
                /// <summary>
                /// The capital gains wrappers are split into buckets by name. All of them share
                /// IncCYLAJson, so every bucket reports the same five amounts.
                /// </summary>
                public class STCG15PerJson { public IncCYLAJson IncCYLA { get; set; } }
                public class STCG30PerJson { public IncCYLAJson IncCYLA { get; set; } }
                public class STCGAppRateJson { public IncCYLAJson IncCYLA { get; set; } }
                public class STCGDTAARateJson { public IncCYLAJson IncCYLA { get; set; } }
                public class LTCG10PerJson { public IncCYLAJson IncCYLA { get; set; } }
                public class LTCG20PerJson { public IncCYLAJson IncCYLA { get; set; } }
                public class LTCGDTAARateJson { public IncCYLAJson IncCYLA { get; set; } }
                public class OthSrcExclRaceHorseJson { public IncCYLAJson IncCYLA { get; set; } }
                public class OthSrcRaceHorseJson { public IncCYLAJson IncCYLA { get; set; } }
                public class IncOSDTAAJson { public IncCYLAJson IncCYLA { get; set; } }

                /// <summary>
                /// Holds three current-year loss totals as plain longs with no ShouldSerialize
                /// partners, so a zero total is written as 0.
                /// </summary>
                public class TotalCurYrJson { public long TotHPlossCurYr { get; set; } public long TotBusLoss { get; set; } public long TotOthSrcLossNoRaceHorse { get; set; } }

                /// <summary>
                /// Set-off breakdown for one head. IncOfCurYrUnderThatHead and
                /// IncOfCurYrAfterSetOff are always written. Each of the three set-off amounts has
                /// its own zero check. For example, HPlossCurYrSetoff = 5000 with BusLossSetoff = 0
                /// writes the HPlossCurYrSetoff key but no BusLossSetoff key.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Json.NET calls this before writing HPlossCurYrSetoff, and returning false
                    /// for 0 omits the key. Any nonzero value, a negative one included, is written.
                    /// </summary>
                    public Boolean ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (HPlossCurYrSetoff != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BusLossSetoff { get; set; }
                    /// <summary>
                    /// Applies the same zero-omission rule to BusLossSetoff.
                    /// </summary>
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (BusLossSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    /// <summary>
                    /// Applies the same zero-omission rule to OthSrcLossNoRaceHorseSetoff.
                    /// </summary>
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (OthSrcLossNoRaceHorseSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This result has no ShouldSerialize partner, so it is written even when it is
                    /// 0.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Totals across heads. All three amounts are written, zero or not, because no
                /// ShouldSerialize methods are paired with them.
                /// </summary>
                public class TotalLossSetOffJson { public long TotHPlossCurYrSetoff { get; set; } public long TotBusLossSetoff { get; set; } public long TotOthSrcLossNoRaceHorseSetoff { get; set; } }
                /// <summary>
                /// Balances left after set-off. These are also written even when they are zero.
                /// </summary>
                public class LossRemAftSetOffJson { public long BalHPlossCurYrAftSetoff { get; set; } public long BalBusLossAftSetoff { get; set; } public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; } }
            }

            /// <summary>
            /// Brought-forward loss schedule. Its head properties are typed with classes nested
            /// here, and most of those hold IncBFLAJSon. Salary, OthSrcExclRaceHorse and IncOSDTAA
            /// use narrower breakdowns that have no same-head brought-forward loss field.
            /// </summary>
            public class ScheduleBFLAJSon
            {

                public string BFLAEditFlag { get; set; }
                /// <summary>
                /// Omits BFLAEditFlag when it is null or "", so an unset or empty flag leaves no
                /// key at all. Any other string is written, including one made only of whitespace.
                /// </summary>
                public bool ShouldSerializeBFLAEditFlag()
                {
                    if (string.IsNullOrEmpty(BFLAEditFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Salary and the capital gains heads carry no NullValueHandling attribute. When
                /// left null, they are written as JSON null under Json.NET's default settings
                /// instead of being omitted.
                /// </summary>
                public SalaryJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }
                public STCG15PerBFLAJSon STCG15Per { get; set; }
                /// <summary>
                /// The property type is STCG30PerBGLAJson, declared below. The JSON key still comes
                /// from the property name, STCG30Per.
                /// </summary>
                public STCG30PerBGLAJson STCG30Per { get; set; }
                public STCGAppRateBFLAJson STCGAppRate { get; set; }
                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                public LTCG10PerBFLAJson LTCG10Per { get; set; }
                public LTCG20PerBFLAJson LTCG20Per { get; set; }
                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                /// <summary>
                /// This resolves to the OthSrcExclRaceHorseJson nested in this class. Its IncBFLA
                /// is OthSrcExclRaceHorseIncBFLAJson, not IncBFLAJSon, so there is no
                /// BFlossPrevYrUndSameHeadSetoff key for this head.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                /// <summary>
                /// This resolves to this class's own IncOSDTAAJson, which shares the four-amount
                /// breakdown of OthSrcExclRaceHorse.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAAJson IncOSDTAA { get; set; }

                /// <summary>
                /// Neither the total block nor the final income has a way to be skipped.
                /// TotalBFLossSetOff is written as null if unset, and IncomeOfCurrYrAftCYLABFLA is
                /// written as 0 if unset.
                /// </summary>
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// These wrappers mirror the CYLA ones but expose IncBFLA, so one head yields
                /// HeadName: { IncBFLA: {...} }.
                /// </summary>
                public class HPBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                public class BusProfExclSpecProfBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                public class SpeculativeIncBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                public class SpecifiedIncBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                public class STCG15PerBFLAJSon { public IncBFLAJSon IncBFLA { get; set; } }
                public class STCG30PerBGLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class STCGAppRateBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class STCGDTAARateBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class LTCG10PerBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class LTCG20PerBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class LTCGDTAARateBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                public class OthSrcExclRaceHorseJson { public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; } }
                /// <summary>
                /// Four amounts with no ShouldSerialize methods, so every key appears even at zero.
                /// IncBFLAJSon differs, because it drops its same-head loss amount when that amount
                /// is zero.
                /// </summary>
                public class OthSrcExclRaceHorseIncBFLAJson
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
                public class OthSrcRaceHorseBFLAJson { public IncBFLAJSon IncBFLA { get; set; } }
                /// <summary>
                /// Shares OthSrcExclRaceHorseIncBFLAJson, so both of these heads serialize the same
                /// four keys.
                /// </summary>
                public class IncOSDTAAJson { public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; } }
                /// <summary>
                /// Totals of the brought-forward set-offs. All three are written even when zero.
                /// </summary>
                public class TotalBFLossSetOffJson { public long TotBFLossSetoff { get; set; } public long TotUnabsorbedDeprSetoff { get; set; } public long TotAllUs35cl4Setoff { get; set; } }

                /// <summary>
                /// In this schedule, Salary keeps only the income coming in from CYLA and the
                /// income after brought-forward set-off. It has no set-off columns.
                /// </summary>
                public class SalaryJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }



                /// <summary>
                /// Shared breakdown for most heads. Only BFlossPrevYrUndSameHeadSetoff is dropped
                /// at zero. The other two set-off amounts and both income figures are always
                /// written.
                /// </summary>
                public class IncBFLAJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFlossPrevYrUndSameHeadSetoff
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Returns false only for exactly 0. For example, 0 omits the key, while 12000
                    /// or -1 writes it.
                    /// </summary>
                    public Boolean ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        if (BFlossPrevYrUndSameHeadSetoff != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
            }

            public partial class ScheduleCFLJSon
            {

                /// <summary>
                /// The ten loss-year slots and the four year-named current-year slots are each
                /// omitted when null, so only the years the program fills appear. The detail type
                /// narrows with age. The 9th to 5th prior years use CarryFwdLossDetailSpcfBusJson.
                /// The 4th prior year through the previous year use
                /// CarryFwdLossWithoutSpecBusOSJson. The current-year slots use
                /// CarryFwdLossDetailJson.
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
                /// These four summary blocks carry no attribute. A null block is written as JSON
                /// null under default settings, not dropped like the year slots.
                /// </summary>
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                public CurrentAYlossJson CurrentAYloss { get; set; }

                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Every year wrapper exposes its detail under the same key, CarryFwdLossDetail.
                /// The JSON for different years therefore differs only in the wrapper's property
                /// name and in which amounts the detail type allows.
                /// </summary>
                public class LossCFFromPrev9thYearFromAYJson { public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev8thYearFromAYJson { public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev7thYearFromAYJson { public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev6thYearFromAYJson { public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev5thYearFromAYJson { public CarryFwdLossDetailSpcfBusJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev4thYearFromAYJson { public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev3rdYearFromAYJson { public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrev2ndYearFromAYJson { public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; } }
                public class LossCFFromPrevYrToAYJson { public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; } }
                public class LossCFCurrentAssmntYearJson { public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; } }
                public class LossCFCurrentAssmntYear2021Json { public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; } }
                public class LossCFCurrentAssmntYear2022Json { public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; } }
                public class LossCFCurrentAssmntYear2023Json { public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; } }
                public class LossCFCurrentAssmntYear2024Json { public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; } }

                /// <summary>
                /// Fullest detail shape. DateOfFiling has no ShouldSerialize method, so it is
                /// written even when null. Every amount is paired with a zero check. For example, a
                /// year with only BrtFwdBusLoss = 7000 serializes as DateOfFiling plus that single
                /// amount.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    /// <summary>
                    /// Returning false at 0 drops the key, so a consumer must read a missing
                    /// TotalHPPTILossCF as zero.
                    /// </summary>
                    public Boolean ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BrtFwdBusLoss { get; set; }
                    public Boolean ShouldSerializeBrtFwdBusLoss()
                    {
                        if (BrtFwdBusLoss != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// AdjustAccTax115BACAmt follows the same rule: omitted at 0, written for any
                    /// other value.
                    /// </summary>
                    public long AdjustAccTax115BACAmt { get; set; }
                    public Boolean ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (AdjustAccTax115BACAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public Boolean ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Among the detail types in this file, LossFrmSpecBusCF appears only here. It
                    /// is separate from LossFrmSpecifiedBusCF below, and each has its own zero
                    /// check.
                    /// </summary>
                    public long LossFrmSpecBusCF { get; set; }
                    public Boolean ShouldSerializeLossFrmSpecBusCF()
                    {
                        if (LossFrmSpecBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public Boolean ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalSTCGPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Among these detail types, OthSrcLossRaceHorseCF also appears only in this
                    /// class.
                    /// </summary>
                    public long OthSrcLossRaceHorseCF { get; set; }
                    public Boolean ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        if (OthSrcLossRaceHorseCF != 0)
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// Detail for the oldest years. Apart from the date, it holds only
                /// LossFrmSpecifiedBusCF, which is omitted at zero, so a year with none of that
                /// loss serializes as just DateOfFiling.
                /// </summary>
                public class CarryFwdLossDetailSpcfBusJson
                {
                    public string DateOfFiling { get; set; }
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public Boolean ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }

                }
                /// <summary>
                /// Has the same per-amount zero checks as CarryFwdLossWithoutSpecBusOSJson but
                /// lacks BrtFwdBusLoss and AdjustAccTax115BACAmt. That leaves five keys at most,
                /// counting DateOfFiling.
                /// </summary>
                public class CarryFwdLossDetailWoBusOSJson
                {
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BusLossOthThanSpecLossCF { get; set; }
                    public Boolean ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long LossFrmSpecifiedBusCF { get; set; }
                    public Boolean ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalSTCGPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                }
                public partial class CarryFwdLossWithoutSpecBusOSJson
                {
                    /// <summary>
                    /// Detail for the 4th prior year through the previous year. The date is always
                    /// written, and five amounts are each omitted at zero. There are no
                    /// speculative-business or race-horse fields.
                    /// </summary>
                    public string DateOfFiling { get; set; }
                    public long TotalHPPTILossCF { get; set; }
                    public Boolean ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BrtFwdBusLoss { get; set; }
                    public Boolean ShouldSerializeBrtFwdBusLoss()
                    {
                        if (BrtFwdBusLoss != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Omitted at zero, like the other amounts in this class. An object whose
                    /// amounts are all 0 serializes as DateOfFiling alone.
                    /// </summary>
                    public long AdjustAccTax115BACAmt { get; set; }
                    public Boolean ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (AdjustAccTax115BACAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BusLossOthThanSpecLossCF { get; set; }
                    public Boolean ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// LossFrmSpecifiedBusCF is the one amount common to all four detail types,
                    /// each time with the same zero check.
                    /// </summary>
                    public long LossFrmSpecifiedBusCF { get; set; }
                    public Boolean ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                }
            }
        }
    }
}
