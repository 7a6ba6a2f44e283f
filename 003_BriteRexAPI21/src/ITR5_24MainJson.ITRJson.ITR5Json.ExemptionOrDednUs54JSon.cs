/*
 * Models the ExemptionOrDednUs54 block as JSON: an optional list of rows, each pairing a section
 * code with a whole-number amount, plus a grand total that is stored as given and not summed from
 * the rows.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class ExemptionOrDednUs54JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        /// <summary>
                        /// This is a long with no null handling, so an absent JSON value reads back
                        /// as 0 and 0 is still written.
                        /// </summary>
                        public long ExemptionGrandTotal { get; set; }//val_123e_Tot
                        

                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }

                }
                }


            

            }
        }
    }
}
