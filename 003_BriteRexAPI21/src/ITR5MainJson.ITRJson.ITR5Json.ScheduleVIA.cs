/*
 * Declares a current-year set-off block as Newtonsoft.Json data classes: wrappers each nest one
 * IncCYLA row, and two objects hold the total set-off and the balance left, each split into the
 * same three loss columns. The row types differ only in which set-off column they leave out: the
 * row for HPJSon has no HPlossCurYrSetoff, the row for the three business wrappers no
 * BusLossSetoff, and the row for OthSrcExclRaceHorseJson no OthSrcLossNoRaceHorseSetoff. Nothing
 * computes the rows or totals; they hold only what the caller assigns.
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
                public partial class ScheduleCYLAJson
                {

                    /// <summary>
                    /// Carries no null-handling attribute, so under default settings an unset
                    /// object is written as JSON null; nothing here derives it from the per-wrapper
                    /// rows.
                    /// </summary>
                    public TotalLossSetOffJson TotalLossSetOff { get; set; }

                    /// <summary>
                    /// Balances are stored, not computed, so nothing here checks them against
                    /// TotalLossSetOff or TotalCurYrJson.
                    /// </summary>
                    public LossRemAftSetOffJson LossRemAftSetOff { get; set; }


                    public class HPJSon
                    {
                        public IncCYLAHPJson IncCYLA { get; set; }
                    }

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

                    /// <summary>
                    /// All seven STCG and LTCG wrappers, OthSrcRaceHorseJson and IncOSDTAAJson use
                    /// IncCYLAJson, the only row type with all three set-off columns.
                    /// </summary>
                    public class STCG15PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCG30PerJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCGAppRateJson
                    {
                        public IncCYLAJson IncCYLA { get; set; }
                    }

                    public class STCGDTAARateJson
                    {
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
                        public IncCYLAOSJson IncCYLA { get; set; }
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
                    /// Three current-year loss totals whose names line up with the three set-off
                    /// columns in the rows and the three fields of TotalLossSetOffJson and
                    /// LossRemAftSetOffJson.
                    /// </summary>
                    public class TotalCurYrJson
                    {
                        public long TotHPlossCurYr { get; set; }
                        public long TotBusLoss { get; set; }
                        public long TotOthSrcLossNoRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// Lacks HPlossCurYrSetoff, which every other row type has, so input carrying
                    /// that key here is dropped under Newtonsoft.Json's default unknown-member
                    /// handling.
                    /// </summary>
                    public class IncCYLAHPJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    public class IncCYLAJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Lacks OthSrcLossNoRaceHorseSetoff; among the wrappers declared here, only
                    /// OthSrcExclRaceHorseJson uses it.
                    /// </summary>
                    public class IncCYLAOSJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    /// <summary>
                    /// Lacks BusLossSetoff and serves all three business wrappers, so changing it
                    /// changes the JSON of all three at once.
                    /// </summary>
                    public class IncCYLABusJson
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long HPlossCurYrSetoff { get; set; }
                        public long OthSrcLossNoRaceHorseSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }

                    public class TotalLossSetOffJson
                    {
                        public long TotHPlossCurYrSetoff { get; set; }
                        public long TotBusLossSetoff { get; set; }
                        public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                    }

                    public class LossRemAftSetOffJson
                    {
                        public long BalHPlossCurYrAftSetoff { get; set; }
                        public long BalBusLossAftSetoff { get; set; }
                        public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                    }
                }
            }
        }
    }
}
