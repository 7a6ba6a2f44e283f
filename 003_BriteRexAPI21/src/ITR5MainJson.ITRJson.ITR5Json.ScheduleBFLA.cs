/*
 * Defines plain data classes that Newtonsoft.Json maps to and from one JSON object.
 * ScheduleBFLAJson holds one wrapper per head, a totals object and one overall figure, and each
 * wrapper nests a single IncBFLA object of whole-number amounts. The classes hold no logic, so
 * nothing keeps the amounts consistent with each other; whoever fills them supplies every figure.
 * No attributes change names or null handling here, so under default settings each property is
 * written under its own name and an unset wrapper is written as a JSON null.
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
                /// <summary>
                /// Root of this block: fourteen wrappers, one totals object and one overall figure,
                /// all set independently. When a key is absent on reading, Newtonsoft.Json leaves
                /// the matching property null rather than creating an empty object, so code walking
                /// this tree has to check each wrapper before reading IncBFLA.
                /// </summary>
                public class ScheduleBFLAJson
                {
                    public HPBFLAJSon HP { get; set; }

                    public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                    public SpeculativeIncBFLAJSon SpeculationIncome { get; set; }

                    public SpecifiedIncBFLAJSon SpecifiedBusIncome { get; set; }

                    public STCG15PerBFLAJSon STCG15Per { get; set; }

                    public STCG30PerBGLAJson STCG30Per { get; set; }

                    public STCGAppRateBFLAJson STCGAppRate { get; set; }

                    public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                    public LTCG10PerBFLAJson LTCG10Per { get; set; }

                    public LTCG20PerBFLAJson LTCG20Per { get; set; }

                    public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                    /// <summary>
                    /// This wrapper and IncOSDTAABFLAJson use IncBFLAWithPreJSon, so their JSON has
                    /// no BFlossPrevYrUndSameHeadSetoff key; the other twelve wrappers use
                    /// IncBFLAJSon.
                    /// </summary>
                    public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                    public OthSrcRaceHorseBFLAJson ProfitFrmRaceHorse { get; set; }

                    public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                    public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                    /// <summary>
                    /// Plain long defaulting to 0: a missing key reads as 0 and, under default
                    /// settings, 0 is still written, so an unset figure cannot be told apart from a
                    /// real zero.
                    /// </summary>
                    public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                    /// <summary>
                    /// Each wrapper only nests one IncBFLA object, giving JSON such as
                    /// {"IncBFLA":{...}}; the wrappers are separate types with the same shape, so a
                    /// field added to IncBFLAJSon appears under all twelve wrappers that use it.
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
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    public class OthSrcRaceHorseBFLAJson
                    {                    
                        public IncBFLAJSon IncBFLA { get; set; }
                    }

                    public class IncOSDTAABFLAJson
                    {                     
                        public IncBFLAWithPreJSon IncBFLA { get; set; }
                    }

                    /// <summary>
                    /// Totals are stored, not derived: nothing here sums the per-wrapper rows, so
                    /// these hold whatever the caller assigns.
                    /// </summary>
                    public class TotalBFLossSetOffJson
                    {
                        public long TotBFLossSetoff { get; set; }
                        public long TotUnabsorbedDeprSetoff { get; set; }
                        public long TotAllUs35cl4Setoff { get; set; }
                    }

                    public class IncBFLAJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }
                        public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                        public long BFUnabsorbedDeprSetoff { get; set; }
                        public long BFAllUs35Cl4Setoff { get; set; }
                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }

                    /// <summary>
                    /// Same columns as IncBFLAJSon minus BFlossPrevYrUndSameHeadSetoff; if input
                    /// JSON carries that key here, Newtonsoft.Json's default unknown-member
                    /// handling drops it on reading.
                    /// </summary>
                    public class IncBFLAWithPreJSon
                    {
                        public long IncOfCurYrUndHeadFromCYLA {get; set;}
                        public long BFUnabsorbedDeprSetoff {get; set;} 
                        public long BFAllUs35Cl4Setoff {get; set;} 
                        public long IncOfCurYrAfterSetOffBFLosses {get; set;}                
                    }
                }
            }
        }
    }
}
