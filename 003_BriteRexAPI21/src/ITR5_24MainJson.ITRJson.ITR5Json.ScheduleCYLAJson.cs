/*
 * Declares part of the JSON shape of the partial ScheduleCYLAJson: an optional edit flag and one
 * property per income head. Each head points to a small wrapper whose only member is IncCYLA.
 * Several heads share one row type: HP uses IncCYLAHPJson, while the business, speculation and
 * specified-business heads all use IncCYLABusJson and STCG15Per uses IncCYLAJson.
 */
using System.Xml.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Specialized;using System.Reflection;

namespace BriteRex.API21
{   
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCYLAJson
                {
                    public string CYLAEditFlag { get; set; }
                    /// <summary>
                    /// Json.NET calls this by convention before writing CYLAEditFlag. A null or
                    /// empty flag returns false and the property is dropped. Any other text is
                    /// written, including whitespace such as a single space. Reading is unaffected.
                    /// </summary>
                    public bool ShouldSerializeCYLAEditFlag() { if (string.IsNullOrEmpty( CYLAEditFlag)) { return false; } else { return true; } }
                    /// <summary>
                    /// The head properties are references that stay null until assigned and carry
                    /// no null-handling attribute, so null output depends on the serializer
                    /// settings.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    public TotalCurYrJson TotalCurYr { get; set; }
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }
                    /// <summary>
                    /// BusProfExclSpecProfJson, SpeculativeIncJSon and SpecifiedIncJSon have the
                    /// same single member of the same type. They are still separate classes and not
                    /// assignable to one another.
                    /// </summary>
                    public class BusProfExclSpecProfJson
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpeculativeIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class SpecifiedIncJSon
                    {
                        public IncCYLABusJson IncCYLA { get; set; }
                    }
                    public class STCG15PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }
                }
                }
            }
        }
    }
