/*
 * Holds one schedule for Newtonsoft.Json: a list of detail rows, each with an amount and an
 * identifier, plus a separate total that nothing here computes from the rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //Schedule80C
            public class Schedule80CJSon
            {
                /// <summary>
                /// A null list is left out of the output, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public long TotalAmt { get; set; }

                public class Schedule80CDtlsJson
                {
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }
                }
            }
        }
    }
}
