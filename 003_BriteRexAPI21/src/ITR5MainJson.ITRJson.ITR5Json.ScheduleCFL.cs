/*
 * Models a loss carry-forward block as Newtonsoft.Json data classes: one optional entry per
 * earlier year, up to nine back, plus two current-year entries, followed by summary rows. Each
 * year entry wraps a CarryFwdLossDetail object whose type sets which loss columns that year can
 * carry: the three oldest years hold only LossFrmSpecifiedBusCF, the next four a wider set, and
 * the two most recent years and both current-year entries the full set. Year entries skip nulls,
 * and each detail type writes DateOfFiling only when it is non-empty, so unset years and blank
 * dates drop out of the output. The classes store values and compute nothing.
 */
using System.Dynamic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class ScheduleCFLJson
                {
                    /// <summary>
                    /// NullValueHandling.Ignore leaves this key out when the property is null and,
                    /// on reading, skips a JSON null so the property keeps its default; the same
                    /// holds for every year entry down to LossCFCurrentAssmntYear2021.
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

                    /// <summary>
                    /// Both current-year entries use CarryFwdLossDetailJson and are set
                    /// independently; nothing links them, so either, both or neither may appear in
                    /// the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                     public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
                    
                     [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                     public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }

                    /// <summary>
                    /// From here on the summary properties carry no null-skipping attribute, so
                    /// under default settings an unset one is written as a JSON null rather than
                    /// left out.
                    /// </summary>
                    public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }

                    public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }

                    public CurrentAYlossJson CurrentAYloss { get; set; }

                    public CurrentYearDistrUnitHolderJson CurrentYearDistrUnitHolder { get; set; }

                    public CurrentYearLossCFJson CurrentYearLossCF { get; set; }

                    public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }

                    /// <summary>
                    /// Declares its own nested LossSummaryDetailJson with the same seven columns as
                    /// LosssummarydetailJSon; the two are distinct types, so moving values between
                    /// them means copying field by field, not assigning one object to the other.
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
                    /// Another nested LossSummaryDetailJson, separate from the one above despite
                    /// the shared name: it keeps only four columns, with no
                    /// BusLossOthThanSpecLossCF, LossFrmSpecBusCF or LossFrmSpecifiedBusCF.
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
                    /// The three oldest years use CarryFwdLossDetailSpcfBusJson, so their JSON
                    /// carries at most a date and LossFrmSpecifiedBusCF; other loss keys in input
                    /// for these years are dropped under default unknown-member handling.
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

                    /// <summary>
                    /// The sixth- to third-year entries use CarryFwdLossWithoutSpecBusOSJson, which
                    /// has no LossFrmSpecBusCF or OthSrcLossRaceHorseCF column.
                    /// </summary>
                    public class LossCFFromPrev6thYearFromAYJson
                    {                        
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev5thYearFromAYJson
                    {                      
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev4thYearFromAYJson
                    {                   
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    public class LossCFFromPrev3rdYearFromAYJson
                    {    
                        public CarryFwdLossWithoutSpecBusOSJson CarryFwdLossDetail { get; set; }
                    }

                    /// <summary>
                    /// The second year back and the year before use the full
                    /// CarryFwdLossDetailJson, the same type as both current-year entries.
                    /// </summary>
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

                    public class CarryFwdLossWithoutSpecBusOSJson
                    {   
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a method named ShouldSerialize plus a property
                        /// name before writing that property, and false drops the key. Example:
                        /// null or "" gives false and no DateOfFiling key, while " " is not empty
                        /// and is written as is. Reading is unaffected, and the string is never
                        /// parsed or checked as a date here.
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
                      

                    public class CarryFwdLossDetailSpcfBusJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same rule as the other detail types: DateOfFiling is written only when
                        /// it is neither null nor empty.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        public long LossFrmSpecifiedBusCF { get; set; }
                    }

                    public class CarryFwdLossDetailJson
                    {
                        public string DateOfFiling { get; set; }
                        /// <summary>
                        /// Same empty-date rule again; the three copies are separate, so changing
                        /// the rule means editing each detail type.
                        /// </summary>
                        public bool ShouldSerializeDateOfFiling()
                        {
                            if (string.IsNullOrEmpty(DateOfFiling)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// Every amount is a long defaulting to 0 and, unlike the date, is written
                        /// even when 0 under default settings, so each year entry that is present
                        /// shows all nine columns.
                        /// </summary>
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
                    /// TotalOfBFLossesEarlierYrsJson, AdjTotBFLossInBFLAJson,
                    /// TotalLossCFSummaryJson and CurrentAYlossJson all wrap this shared type, so a
                    /// column added to it shows up in all four summaries.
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
            }
        }
    }
}
