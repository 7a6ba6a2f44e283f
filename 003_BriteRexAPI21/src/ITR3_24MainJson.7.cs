/*
 * Defines Json.NET data classes, nested inside ITRJSon, that shape four schedules as JSON: a
 * per-head set-off table, a year-by-year carried-forward loss table with summary rows, a per-year
 * depreciation and allowance table with totals, and nine adjustment slots. The classes hold no
 * logic beyond Json.NET conventions: reference properties marked NullValueHandling.Ignore are left
 * out when null, and ShouldSerialize methods drop selected long amounts when they are zero.
 * Property names become JSON keys unchanged under the default contract resolver. Nothing here
 * computes, checks or reconciles any amount or total; callers fill every value before serializing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        #region ITR JSON
        public partial class ITRJSon
        {
                #region Schedule BFLA

                public partial class ScheduleBFLAJSon
                {
                    /// <summary>
                    /// A null head is dropped from the output. On deserialization, a JSON null for
                    /// this key is also skipped, so the property keeps whatever value it already
                    /// had.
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
                    /// STCG15Per and the six heads after it have no NullValueHandling attribute.
                    /// Under Json.NET's default settings, an unset one is therefore written as an
                    /// explicit null key instead of being omitted like the heads above.
                    /// </summary>
                    public STCG15PerBFLAJSon STCG15Per { get; set; }

                    public STCG30PerBGLAJson STCG30Per { get; set; }

                    public STCGAppRateBFLAJson STCGAppRate { get; set; }

                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }
                    public LTCG10PerBFLAJson LTCG10Per { get; set; }
                    public LTCG20PerBFLAJson LTCG20Per { get; set; }
                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// OthSrcExclRaceHorse and IncOSDTAA use OthSrcExclRaceHorseIncBFLAJson rather
                    /// than IncBFLAJSon, so their rows have no same-head brought-forward loss
                    /// column.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// This property has no attribute either, so it is written as null when unset
                    /// under default settings. Its totals are stored as given and are not summed
                    /// here from the per-head rows.
                    /// </summary>
                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }
                    /// <summary>
                    /// Being a long, this is always written, as 0 when never assigned. No code here
                    /// derives it from the heads above.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                    #region Salary

                    /// <summary>
                    /// SalaryJSon nests its own two-amount row type, holding income before and
                    /// after set-off, instead of the shared IncBFLAJSon. Both amounts are always
                    /// written.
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
                    #endregion

                    #region House Property


                    /// <summary>
                    /// HPBFLAJSon and each single-property head class below wrap one IncBFLAJSon
                    /// under the key IncBFLA. Every such head therefore serializes as an object
                    /// holding one IncBFLA object, and the heads differ only by C# type and by the
                    /// key of the property that holds them.
                    /// </summary>
                    public class HPBFLAJSon
                    {
                        /// <summary>
                        /// IncBFLA has no NullValueHandling attribute, so under default settings a
                        /// head created without a row is written with "IncBFLA":null.
                        /// </summary>
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    #endregion

                    #region Business/Profession Excluding Speculative Loss and Loss from activity for owning and maintaining race horses
                    /// <summary>
                    /// Same wrapper shape as HPBFLAJSon. Its row is written in full, except that
                    /// the same-head loss column is omitted when it is zero.
                    /// </summary>
                    public class BusProfExclSpecProfBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }


                    }
                    #endregion

                    # region Speculative Income
                    public class SpeculativeIncBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region Specified Income
                    public class SpecifiedIncBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region STCG15Per
                    /// <summary>
                    /// The seven capital-gain-style heads from here on share the IncBFLAJSon row. A
                    /// column added to that row appears under all of them at once.
                    /// </summary>
                    public class STCG15PerBFLAJSon
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    #endregion

                    #region STCG30Per

                    /// <summary>
                    /// The STCG30Per property refers to this class by this exact name, including
                    /// its BGLA spelling. Renaming the class means changing that property's type
                    /// too.
                    /// </summary>
                    public class STCG30PerBGLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    #endregion
                    #region STCGAppRate
                    public class STCGAppRateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }
                    #endregion

                    #region STCGDTAARate
                    public class STCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region LTCG10Per
                    public class LTCG10PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region LTCG20Per
                    public class LTCG20PerBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    #endregion

                    #region LTCGDTAARate
                    public class LTCGDTAARateBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region Income form other resources excluding income fom activity for owning and maintaining race horse
                    /// <summary>
                    /// The wrapper's row type is declared beside it rather than reused from
                    /// IncBFLAJSon, so this head serializes four amounts instead of five.
                    /// </summary>
                    public class OthSrcExclRaceHorseJson
                    {
                        public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }

                    }

                    /// <summary>
                    /// Has no ShouldSerialize methods, so all four amounts are written even when
                    /// zero. IncOSDTAAJson also uses this type, so any change here alters both
                    /// heads' JSON.
                    /// </summary>
                    public class OthSrcExclRaceHorseIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        /// <summary>
                        /// Stored as set by the caller. Nothing here checks it against the
                        /// income-from-set-off amount and the two brought-forward set-offs above.
                        /// </summary>
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    #endregion

                    #region Income from Other resources from activity of owning and maintaining race horses
                    public class OthSrcRaceHorseBFLAJson
                    {
                        public IncBFLAJSon IncBFLA { get; set; }

                    }
                    #endregion

                    #region Income chargeable to tax at special rate

                    /// <summary>
                    /// Reuses the row type declared for OthSrcExclRaceHorseJson rather than having
                    /// its own.
                    /// </summary>
                    public class IncOSDTAAJson
                    {
                        public OthSrcExclRaceHorseIncBFLAJson IncBFLA { get; set; }

                    }

                    #endregion

                    #region SetOff of Current Year losses with BF Losses of Earlier Years
                    /// <summary>
                    /// All three totals are longs with no ShouldSerialize methods, so they appear
                    /// as 0 when nothing was set off.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }

                    }
                    #endregion
                   

                    #region Common for all Income
                    /// <summary>
                    /// Shared row for twelve head classes in this schedule. Renaming or adding a
                    /// property here changes the JSON of every one of those heads.
                    /// </summary>
                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        /// <summary>
                        /// Json.NET finds a method named ShouldSerialize plus a property name and
                        /// calls it before writing that property; returning false drops the key.
                        /// For example, 0 is omitted, while 3400 or -1200 is written, because the
                        /// test is != 0 rather than &gt; 0. On input, a missing key leaves the
                        /// value at 0, which is omitted again on the next write. Only this column
                        /// of the row is conditional.
                        /// </summary>
                        public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                        {
                            return BFlossPrevYrUndSameHeadSetoff != 0;
                        }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region Schedule Carry Forward Losses

                /// <summary>
                /// Holds one optional slot per earlier year, oldest first, then current-year slots,
                /// then four summary rows. Which row shape a slot uses depends on its age.
                /// </summary>
                public class ScheduleCFLJSon
                {
                    #region AY
                    /// <summary>
                    /// Every year slot is marked Ignore, so only slots that are set reach the JSON.
                    /// The five oldest slots, 9th through 5th, use CarryFwdLossDetailSpcfBusJson,
                    /// which carries only a filing date and one amount.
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
                    /// <summary>
                    /// The 4th, 3rd and 2nd earlier years and the previous year use
                    /// CarryFwdLossWithoutSpecBusOSJson, which has seven amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev4thYearFromAYJson LossCFFromPrev4thYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev3rdYearFromAYJson LossCFFromPrev3rdYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
                    /// <summary>
                    /// LossCFCurrentAssmntYear and its four year-suffixed siblings all use
                    /// CarryFwdLossDetailJson. Each is a separate property with its own key, and
                    /// any combination of them may be set at once.
                    /// </summary>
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
                    #endregion


                    /// <summary>
                    /// The four summary rows have no NullValueHandling attribute, so an unset one
                    /// is written as null under default settings. The amounts in a set one always
                    /// appear, even at 0.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
                    public CurrentAYlossJson CurrentAYloss { get; set; }
                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    #region AY

                    #region Loss Earlier Years
                    
                        /// <summary>
                        /// The wrapper's C# type has no effect on the output. Each year slot writes
                        /// one nested CarryFwdLossDetail object under its own property name.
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
                            public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }

                        }
                        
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

                    #endregion

                    #region Current Year Loss

                        /// <summary>
                        /// Current-year wrappers hold the widest row type, so only these slots can
                        /// carry the brought-forward business loss, the speculative business loss
                        /// and the race-horse loss together.
                        /// </summary>
                        public class LossCFCurrentAssmntYearJson
                        {
                            public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }

                        }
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
                    #endregion
                    /// <summary>
                    /// This is the widest carried-forward row: nine amounts, each paired with a
                    /// ShouldSerialize method that drops it at zero. For example, a null
                    /// DateOfFiling, BrtFwdBusLoss of 15000 and every other amount 0 serializes to
                    /// just {"DateOfFiling":null,"BrtFwdBusLoss":15000}.
                    /// </summary>
                    public class CarryFwdLossDetailJson
                        {
                            /// <summary>
                            /// A plain string with no format check and no ShouldSerialize method.
                            /// Under default settings it is written as null when unset.
                            /// </summary>
                            public string DateOfFiling { get; set; }
                            public long TotalHPPTILossCF { get; set; }
                            /// <summary>
                            /// Json.NET links this method to its property by name alone. If the
                            /// property is renamed without renaming the method, the method is no
                            /// longer called and zeros start being written.
                            /// </summary>
                            public bool ShouldSerializeTotalHPPTILossCF()
                            {
                                return TotalHPPTILossCF != 0;
                            }
                            public long BrtFwdBusLoss { get; set; }
                            public bool ShouldSerializeBrtFwdBusLoss()
                            {
                                return BrtFwdBusLoss != 0;
                            }
                            public long AdjustAccTax115BACAmt { get; set; }
                            public bool ShouldSerializeAdjustAccTax115BACAmt()
                            {
                                return AdjustAccTax115BACAmt != 0;
                            }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public bool ShouldSerializeBusLossOthThanSpecLossCF()
                            {
                                return BusLossOthThanSpecLossCF != 0;
                            }
                            public long LossFrmSpecBusCF { get; set; }
                            public bool ShouldSerializeLossFrmSpecBusCF()
                            {
                                return LossFrmSpecBusCF != 0;
                            }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public bool ShouldSerializeLossFrmSpecifiedBusCF()
                            {
                                return LossFrmSpecifiedBusCF != 0;
                            }
                            public long TotalSTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalSTCGPTILossCF()
                            {
                                return TotalSTCGPTILossCF != 0;
                            }
                            public long TotalLTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalLTCGPTILossCF()
                            {
                                return TotalLTCGPTILossCF != 0;
                            }
                            public long OthSrcLossRaceHorseCF { get; set; }
                            public bool ShouldSerializeOthSrcLossRaceHorseCF()
                            {
                                return OthSrcLossRaceHorseCF != 0;
                            }
                        }
                        /// <summary>
                        /// Carries only the filing date and LossFrmSpecifiedBusCF, which is omitted
                        /// at zero. A slot using this type with a zero amount therefore serializes
                        /// as the date alone.
                        /// </summary>
                        public class CarryFwdLossDetailSpcfBusJson
                        {
                            public string DateOfFiling { get; set; }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public bool ShouldSerializeLossFrmSpecifiedBusCF()
                            {
                                return LossFrmSpecifiedBusCF != 0;
                            }
                        }
                        /// <summary>
                        /// Five amounts, each omitted at zero. Compared with
                        /// CarryFwdLossWithoutSpecBusOSJson, it has no BrtFwdBusLoss or
                        /// AdjustAccTax115BACAmt.
                        /// </summary>
                        public class CarryFwdLossDetailWoBusOSJson
                        {
                            public string DateOfFiling { get; set; }
                            public long TotalHPPTILossCF { get; set; }
                            public bool ShouldSerializeTotalHPPTILossCF()
                            {
                                return TotalHPPTILossCF != 0;
                            }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public bool ShouldSerializeBusLossOthThanSpecLossCF()
                            {
                                return BusLossOthThanSpecLossCF != 0;
                            }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public bool ShouldSerializeLossFrmSpecifiedBusCF()
                            {
                                return LossFrmSpecifiedBusCF != 0;
                            }
                            public long TotalSTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalSTCGPTILossCF()
                            {
                                return TotalSTCGPTILossCF != 0;
                            }
                            public long TotalLTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalLTCGPTILossCF()
                            {
                                return TotalLTCGPTILossCF != 0;
                            }
                        }

                        /// <summary>
                        /// Seven amounts, each omitted at zero. Unlike CarryFwdLossDetailJson, it
                        /// has no LossFrmSpecBusCF or OthSrcLossRaceHorseCF, so those columns
                        /// cannot appear for the four recent earlier-year slots.
                        /// </summary>
                        public class CarryFwdLossWithoutSpecBusOSJson
                        {
                            public string DateOfFiling { get; set; }
                            public long TotalHPPTILossCF { get; set; }
                            public bool ShouldSerializeTotalHPPTILossCF()
                            {
                                return TotalHPPTILossCF != 0;
                            }
                            public long BrtFwdBusLoss { get; set; }
                            public bool ShouldSerializeBrtFwdBusLoss()
                            {
                                return BrtFwdBusLoss != 0;
                            }
                            public long AdjustAccTax115BACAmt { get; set; }
                            public bool ShouldSerializeAdjustAccTax115BACAmt()
                            {
                                return AdjustAccTax115BACAmt != 0;
                            }
                            public long BusLossOthThanSpecLossCF { get; set; }
                            public bool ShouldSerializeBusLossOthThanSpecLossCF()
                            {
                                return BusLossOthThanSpecLossCF != 0;
                            }
                            public long LossFrmSpecifiedBusCF { get; set; }
                            public bool ShouldSerializeLossFrmSpecifiedBusCF()
                            {
                                return LossFrmSpecifiedBusCF != 0;
                            }
                            public long TotalSTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalSTCGPTILossCF()
                            {
                                return TotalSTCGPTILossCF != 0;
                            }
                            public long TotalLTCGPTILossCF { get; set; }
                            public bool ShouldSerializeTotalLTCGPTILossCF()
                            {
                                return TotalLTCGPTILossCF != 0;
                            }
                        }

                    #region Total Of BF Losses of Earlier Years
                        /// <summary>
                        /// TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss and
                        /// TotalLossCFSummary all wrap LosssummarydetailJSon under the key
                        /// LossSummaryDetail.
                        /// </summary>
                        public class TotalOfBFLossesEarlierYrsJson
                        {
                            public LosssummarydetailJSon LossSummaryDetail { get; set; }

                        }

                    #endregion

                    #region Adj Tot BF Loss

                        /// <summary>
                        /// Holds its amounts as given. No code here derives them from
                        /// TotalOfBFLossesEarlierYrs or from the per-head rows of the set-off
                        /// schedule.
                        /// </summary>
                        public class AdjTotBFLossInBFLAJson
                        {
                            public LosssummarydetailJSon LossSummaryDetail { get; set; }

                        }

                        #endregion

                    #region Total Loss CF
                        public class TotalLossCFSummaryJson
                        {
                            public LosssummarydetailJSon LossSummaryDetail { get; set; }

                        }
                    #endregion
                    #region Common For all AY Losses
                    /// <summary>
                    /// Seven amounts with no ShouldSerialize methods, so every key is written even
                    /// at 0, unlike the year rows above. It includes LossFrmSpecBusCF and
                    /// OthSrcLossRaceHorseCF but not BrtFwdBusLoss or AdjustAccTax115BACAmt.
                    /// Nothing sums the year slots into these values.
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
                    #endregion
                    #region Current Year AY
                    /// <summary>
                    /// Same summary row shape as the other three summary wrappers. Its values are
                    /// set by the caller, not taken from the current-year slots.
                    /// </summary>
                    public class CurrentAYlossJson
                        {
                            public LosssummarydetailJSon LossSummaryDetail { get; set; }
                        }
                    #endregion

                    #endregion

                
                }
                #endregion

                #region ITR3 Schedule UD(Unabsorbed Depreciation)

                /// <summary>
                /// Holds a list of per-year rows beside current-year balances and eight totals. All
                /// scalar members are written even when zero, and nothing keeps the totals in step
                /// with the list.
                /// </summary>
                public class ITR3ScheduleUDJSon
                {
                    /// <summary>
                    /// A free-form string. No format or consistency check is made against the AssYr
                    /// values in the list rows.
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// The current year's balances sit here, outside the ScheduleUD list, so they
                    /// are not counted by any code iterating the list.
                    /// </summary>
                    public long CurBalCFNY { get; set; }
                    public long CurAllowBalCFNY { get; set; }
                    /// <summary>
                    /// Only null is ignored. An empty list is still written as [], and a JSON null
                    /// for this key on input leaves the property unchanged.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }
                    /// <summary>
                    /// Totals are independent properties. A list with two rows still serializes
                    /// every total as 0 unless each total is assigned.
                    /// </summary>
                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BACAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }




                    /// <summary>
                    /// One row per AssYr string, with all eight amounts always written. Duplicate
                    /// years are not merged or rejected; they serialize as separate entries in list
                    /// order.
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
                #endregion

                #region Schedule ICDS
                public partial class ScheduleICDSJSon
                {
                    #region Accouting Policy
                    /// <summary>
                    /// All nine slots share the type ICDSinfoJson and are omitted when null. An
                    /// instance with every slot null serializes as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                    #endregion
                    #region Valuation of Closing Stock of trading adjustment after considering ICDSVII
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson InventoriesValueDetl { get; set; }
                    #endregion
                    #region Construction Contracts
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                    #endregion
                    #region Revenue Recognition in trading adjustments
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                    #endregion
                    #region Tangible Fixed Assets
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                    #endregion
                    #region The Effect of Change in Foreign Exchange Rates ICDS VI
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    #endregion
                    #region Accouting for Effect of Government Grants, Subsidies
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    #endregion
                    #region Securities ICDS VIII
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    #endregion
                    #region Borrowing Costs ICDS IX
                    /// <summary>
                    /// Like the eight slots above, this one is dropped when null. Setting it to an
                    /// empty ICDSinfoJson still writes the key with that object's own contents.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    #endregion


                }
                #endregion
            
        }
        #endregion
    }
}
