/*
 * Models a table of year-wise rows for Newtonsoft.Json: ITRScheduleUDJson carries current-year
 * values, an optional list of ScheduleUDJson rows and a set of totals. Nothing here sums the rows,
 * so the Tot fields hold only what the caller sets.
 */
using System.Collections.Generic;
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
                public class ITRScheduleUDJson
                {
                    public string CurrAssYr { get; set; }
                    
                    public long CurBalCFNY { get; set; }

                    public long CurAllowBalCFNY { get; set; }

                    /// <summary>
                    /// Ignored when null, so an unset list leaves the key out, but an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleUDJson> ScheduleUD { get; set; }

                    public long TotBFUDepritAmt { get; set; }
                    public long TotAdjustAccTax115BADAmt { get; set; }
                    public long TotCurYrdepritSetoffInc { get; set; }
                    public long TotDepritBalCFNY { get; set; }
                    public long TotBFUAllowAmt { get; set; }
                    public long TotCurYrAllowSetoffInc { get; set; }
                    public long TotalBalCFNY { get; set; }

                    /// <summary>
                    /// One row per AssYr, a plain string that is neither parsed nor checked for
                    /// duplicates; each amount defaults to 0.
                    /// </summary>
                    public class ScheduleUDJson
                    {
                        public string AssYr { get; set; }

                        public long AmtBFUD { get; set; }
                        public long AdjustAccTax115BADAmt { get; set; }
                        public long AmtDeprSOCY { get; set; }
                        public long BalCFNY { get; set; }
                        public long AmtBFUAllow { get; set; }
                        public long AmtAllowSOCY { get; set; }
                        public long AllowBalCFNY { get; set; }
                    }
                }
            }
        }
    }
}
