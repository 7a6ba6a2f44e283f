/*
 * Wraps a list of ScheduleFSIDtlsJson rows for Newtonsoft.Json and leaves the list out of the
 * output when it is null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //ScheduleFSI
            public partial class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
            }
        }
    }
}
