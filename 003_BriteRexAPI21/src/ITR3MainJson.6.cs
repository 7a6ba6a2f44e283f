/*
 * Declares nested data classes that Newtonsoft.Json converts to and from JSON for several
 * schedules. Apart from choosing which members get written, they contain no logic. The nesting
 * follows the JSON tree: a schedule holds one wrapper object per category, each wrapper holds a
 * shared row type, and each row holds long amounts. Two things keep the output small: JsonProperty
 * attributes with NullValueHandling.Ignore leave out unset objects and lists, and ShouldSerializeX
 * methods leave out selected amounts when they are zero. When JSON is read back, an omitted long
 * becomes 0 and an omitted object or list stays null, so a zero that was suppressed on write comes
 * back as the same value.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleCYLAJSon
            {
                /// <summary>
                /// Wraps one IncCYLA row under its own key. The seven wrapper classes in
                /// ScheduleCYLAJSon all share IncCYLAJson, so a change to that row type changes
                /// every one of these categories.
                /// </summary>
                public class STCGDTAARateJson
                {
                    /// <summary>
                    /// Has no JsonProperty attribute, so when it is unset, whether a null is
                    /// written depends on the serializer's own NullValueHandling setting.
                    /// </summary>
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
                /// All three totals are always written, including zeros, because this class has no
                /// ShouldSerialize methods. The setoff amounts in IncCYLAJson behave differently.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// Every wrapper in this schedule uses this row. The two income amounts are always
                /// written, while the three setoff amounts are written only when non-zero.
                /// </summary>
                public class IncCYLAJson
                {
                    /// <summary>
                    /// Has no ShouldSerialize method, so it appears in the output even when it is
                    /// 0.
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// Newtonsoft finds this method by name, as ShouldSerialize plus the property
                    /// name, and leaves HPlossCurYrSetoff out of the output when it returns false.
                    /// If the property is renamed, this method must be renamed with it, or
                    /// suppression stops without any error. The test is != 0, so a negative amount
                    /// is still written.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        if (HPlossCurYrSetoff != 0)
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// Same rule as HPlossCurYrSetoff: a zero BusLossSetoff is left out, and any
                    /// other value, including a negative one, is written.
                    /// </summary>
                    public long BusLossSetoff { get; set; }
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        if (BusLossSetoff != 0)
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// Same zero-suppression rule, applied to OthSrcLossNoRaceHorseSetoff.
                    /// </summary>
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        if (OthSrcLossNoRaceHorseSetoff != 0)
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// This value is stored, not derived. Example: IncOfCurYrUnderThatHead 50000,
                    /// BusLossSetoff 20000, the other setoffs 0, and this 30000 produce the keys
                    /// IncOfCurYrUnderThatHead, BusLossSetoff and IncOfCurYrAfterSetOff only.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }

                }
                /// <summary>
                /// The three totals have no ShouldSerialize methods, so they are written as 0
                /// rather than left out.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                /// <summary>
                /// The three balances are always written, including zero and negative values.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

            }
            /// <summary>
            /// The head members tagged with NullValueHandling.Ignore are left out when null.
            /// Salary, the seven capital-gains members and the final income amount have no such
            /// attribute, so their handling when unset depends on the serializer settings.
            /// </summary>
            public class ScheduleBFLAJSon
            {

                /// <summary>
                /// Has no attribute, unlike HP below. A null Salary therefore follows the
                /// serializer's null setting instead of always being dropped.
                /// </summary>
                public SalaryBFLAJSon Salary { get; set; }
                /// <summary>
                /// When HP is null, the key is left out entirely. When reading, a missing or null
                /// HP key leaves HP null, so code that reads this property must check for null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

                /// <summary>
                /// The seven capital-gains members, from STCG15Per to LTCGDTAARate, have no
                /// NullValueHandling attribute, unlike the members before and after them.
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
                /// A plain long, always written. Nothing here derives it from the rows above.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }


                /// <summary>
                /// Uses its own nested row type with only two amounts, so the Salary row has no
                /// same-head setoff field, unlike IncBFLAJSon.
                /// </summary>
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }
                    /// <summary>
                    /// Nested inside SalaryBFLAJSon, so only the Salary member uses it. Both of its
                    /// amounts are always written.
                    /// </summary>
                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }


                }
                /// <summary>
                /// This class and the thirteen wrappers after it, up to IncOSDTAABFLAJson, each
                /// hold a single IncBFLAJSon under the key IncBFLA.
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
                /// <summary>
                /// The JSON does not contain the class name, only the property name STCG30Per.
                /// Renaming this class leaves the output unchanged, while renaming that property
                /// changes the key.
                /// </summary>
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
                /// The three totals have no ShouldSerialize methods. When the TotalBFLossSetOff
                /// object is present, all three are written, including zeros.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public long TotBFLossSetoff { get; set; }
                    public long TotUnabsorbedDeprSetoff { get; set; }
                    public long TotAllUs35cl4Setoff { get; set; }
                }
                /// <summary>
                /// Of the five amounts in this row, only BFlossPrevYrUndSameHeadSetoff is dropped
                /// when zero.
                /// </summary>
                public class IncBFLAJSon
                {
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                    /// <summary>
                    /// Example: with IncOfCurYrUndHeadFromCYLA 40000, this setoff 0, and both later
                    /// setoffs 0, the output keeps IncOfCurYrUndHeadFromCYLA,
                    /// BFUnabsorbedDeprSetoff, BFAllUs35Cl4Setoff and
                    /// IncOfCurYrAfterSetOffBFLosses, and leaves this key out.
                    /// </summary>
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        if (BFlossPrevYrUndSameHeadSetoff != 0)
                            return true;
                        else
                            return false;

                    }
                    /// <summary>
                    /// This amount and the next two have no ShouldSerialize methods, so they are
                    /// always written, even when 0.
                    /// </summary>
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }

            }

            /// <summary>
            /// Holds one optional slot per prior year and one for the current year. Each is left
            /// out when null. LossCFCurrentAssmntYear2021 and the four summary members have no
            /// attribute, so their null handling depends on the serializer settings.
            /// </summary>
            public class ScheduleCFLJSon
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

                /// <summary>
                /// The only year slot without NullValueHandling.Ignore. When unset, it follows the
                /// serializer's default handling of nulls, unlike the year slots above it.
                /// </summary>
                public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                /// <summary>
                /// This member and the next three hold the same LosssummarydetailJSon shape under
                /// different keys, so one change to that class affects all four.
                /// </summary>
                public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                public CurrentAYlossJson CurrentAYloss { get; set; }

                public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                /// <summary>
                /// Each year-slot class, from here to LossCFCurrentAssmntYear2021Json, wraps one
                /// CarryFwdLossDetailJson under the key CarryFwdLossDetail.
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
                /// Has nine long amounts, each with its own zero-suppression method. A detail whose
                /// amounts are all 0 serializes with only DateOfFiling, plus any null-handling
                /// output the serializer adds.
                /// </summary>
                public class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// Kept as a plain string. Nothing here checks its format, and it has no
                    /// ShouldSerialize method, so it is always considered for output.
                    /// </summary>
                    public string DateOfFiling { get; set; }

                    /// <summary>
                    /// Left out when zero, using the same != 0 rule as every amount in this class.
                    /// </summary>
                    public long TotalHPPTILossCF { get; set; }
                    public bool ShouldSerializeTotalHPPTILossCF()
                    {
                        if (TotalHPPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BrtFwdBusLoss { get; set; }
                    public bool ShouldSerializeBrtFwdBusLoss()
                    {
                        if (BrtFwdBusLoss != 0)
                            return true;
                        else
                            return false;
                    }


                    /// <summary>
                    /// Follows the same rule: a zero AdjustAccTax115BACAmt is left out, and a
                    /// negative one is written.
                    /// </summary>
                    public long AdjustAccTax115BACAmt { get; set; }
                    public bool ShouldSerializeAdjustAccTax115BACAmt()
                    {
                        if (AdjustAccTax115BACAmt != 0)
                            return true;
                        else
                            return false;
                    }


                    public long BusLossOthThanSpecLossCF { get; set; }
                    public bool ShouldSerializeBusLossOthThanSpecLossCF()
                    {
                        if (BusLossOthThanSpecLossCF != 0)
                            return true;
                        else
                            return false;
                    }


                    public long LossFrmSpecBusCF { get; set; }
                    public bool ShouldSerializeLossFrmSpecBusCF()
                    {
                        if (LossFrmSpecBusCF != 0)
                            return true;
                        else
                            return false;
                    }

                    public long LossFrmSpecifiedBusCF { get; set; }
                    public bool ShouldSerializeLossFrmSpecifiedBusCF()
                    {
                        if (LossFrmSpecifiedBusCF != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The short-term total is dropped only at 0. A value such as -5 still appears
                    /// in the output.
                    /// </summary>
                    public long TotalSTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalSTCGPTILossCF()
                    {
                        if (TotalSTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }
                    public long TotalLTCGPTILossCF { get; set; }
                    public bool ShouldSerializeTotalLTCGPTILossCF()
                    {
                        if (TotalLTCGPTILossCF != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The last of the nine suppressible amounts. To add a new amount with the same
                    /// behaviour, it needs its own matching ShouldSerialize method.
                    /// </summary>
                    public long OthSrcLossRaceHorseCF { get; set; }
                    public bool ShouldSerializeOthSrcLossRaceHorseCF()
                    {
                        if (OthSrcLossRaceHorseCF != 0)
                            return true;
                        else
                            return false;
                    }

                }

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
                /// The seven amounts here have no ShouldSerialize methods, so every summary writes
                /// all seven, including zeros. It has no BrtFwdBusLoss or AdjustAccTax115BACAmt
                /// field, unlike CarryFwdLossDetailJson.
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
                /// Its declaration order differs from the property order in ScheduleCFLJSon.
                /// Properties are referenced by name, so this ordering has no effect.
                /// </summary>
                public class CurrentAYlossJson
                {
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }
            }

            /// <summary>
            /// Holds one row per assessment year in ScheduleUD, together with standalone totals.
            /// The totals are plain stored values, and no code here derives them from the rows.
            /// </summary>
            public class ITR3ScheduleUDJSon
            {

                /// <summary>
                /// A free-form string. Nothing here checks it against the AssYr values in the rows.
                /// </summary>
                public string CurrAssYr { get; set; }

                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }

                /// <summary>
                /// Left out when null. An empty list is not null, so it is written as an empty JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJson> ScheduleUD { get; set; }

                /// <summary>
                /// This total and the three after it are independent fields. For example, setting
                /// rows with AmtBFUD 100 and 200 does not update this field to 300.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAdjustAccTax115BACAmt { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }

                /// <summary>
                /// The three allowance totals are also stored independently and are always written,
                /// including 0.
                /// </summary>
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }

                /// <summary>
                /// One year's row. The depreciation amounts and the allowance amounts are separate
                /// field groups, and all of them are always written.
                /// </summary>
                public class ScheduleUDJson
                {
                    public string AssYr { get; set; }
                    public long AmtBFUD { get; set; }
                    public long AdjustAccTax115BACAmt { get; set; }
                    public long AmtDeprSOCY { get; set; }
                    public long BalCFNY { get; set; }

                    public long AmtBFUAllow { get; set; }
                    public long AmtAllowSOCY { get; set; }
                    public long AllowBalCFNY { get; set; }
                }
            }

            /// <summary>
            /// A flat set of long amounts with no ShouldSerialize methods or attributes, so every
            /// field is written, even when 0.
            /// </summary>
            public class ScheduleICDSJSon
            {
                public long AccPolicyAmt { get; set; }
                public long InventoriesValue { get; set; }
                public long ConstContractsAmt { get; set; }
                public long RevenueRcgAmt { get; set; }
                public long TangibleFixedAsset { get; set; }
                public long ForeignExgRates { get; set; }
                public long GovtGrants { get; set; }
                public long Securities { get; set; }
                public long BorrowingCosts { get; set; }
                public long ProvAssets { get; set; }
                public long TotalNetAmt { get; set; }
                /// <summary>
                /// A separate field from TotalNetAmt. Nothing here ties the two together or
                /// enforces a sign on either one.
                /// </summary>
                public long TotalNetAmtNegative { get; set; }
            }

            /// <summary>
            /// Nests the path DeductSEZ → DedUs10Detail → Undertaking → DedFromUndertakingWithAy.
            /// None of these levels has a null-handling attribute, so unset levels follow the
            /// serializer settings.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }

                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }

                        /// <summary>
                        /// Stored next to the Undertaking list, not computed from it. It can
                        /// disagree with the sum of the DedUs10Sub values in the list.
                        /// </summary>
                        public long TotalDedUs10Sub { get; set; }

                        public class UndertakingJson
                        {

                            /// <summary>
                            /// Has no NullValueHandling attribute, unlike the lists in other
                            /// schedules. A null list is therefore handled according to the
                            /// serializer's settings.
                            /// </summary>
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }


                            public class DedFromUndertakingWithAyJson
                            {
                                /// <summary>
                                /// A free-form string. The extra space in the declaration has no
                                /// effect on the JSON key or on how the value is handled.
                                /// </summary>
                                public string  AssmtYrUnit { get; set; }
                                public string UndertakingDesc { get; set; }
                                public long DedUs10Sub { get; set; }

                            }
                        }
                    }
                }

            }

            public partial class Schedule80GJSon
            {
                /// <summary>
                /// This group and the three after it are left out when null. The four long totals
                /// below have no attribute and are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                /// <summary>
                /// These four totals are stored values, and nothing here computes them from the
                /// donation groups.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// Pairs a list of donees with its own cash, other-mode, overall and eligible
                /// totals, which are always written when the group is present.
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// A null list is left out of the output, while an empty list is written as an
                    /// empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                /// <summary>
                /// Has the same structure as Don100PercentJson, but its total keys carry the
                /// NoApprReqd names. The exception is the eligible total, whose key is
                /// TotEligibleDon50Percent.
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// Uses the same DoneeWithPanJson element type and the same null-omission rule
                    /// as the list in Don100PercentJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
            }
        }
    }
}
