/*
 * Holds one list of line items, each an amount with an identification string, plus a separate
 * total, using the C# property names as Newtonsoft.Json keys; nothing here sums the items into
 * TotalAmt.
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
            public class Schedule80CJSon // CHAPTER VIA: Deductions Under Section 80C, 80CCC and 80CCD
            {
                /// <summary>
                /// A null list is left out of the JSON, but an empty list is still written as [].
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
