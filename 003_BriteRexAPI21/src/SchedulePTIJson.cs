/*
 * Lists rows for a schedule, each with investment-coverage text, a business name and PAN, and an
 * optional nested IncFromHP object of type SchedulePTITypeJson. A null list or a null IncFromHP is
 * left out of the JSON.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using Newtonsoft.Json.Converters;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class SchedulePTIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public partial class SchedulePTIDtlsJson
                {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Left out when null, so rows without this figure carry no IncFromHP key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                }
            }
        }
    }
}
