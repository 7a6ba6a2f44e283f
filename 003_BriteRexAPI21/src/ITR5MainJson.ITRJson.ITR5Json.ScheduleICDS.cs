/*
 * Holds two whole-number amounts for Newtonsoft.Json under their property names; each defaults to
 * 0, so an absent key reads back as 0 and a zero is still written.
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
                public partial class ScheduleICDSJson
                {
                    public long AccPolicyAmt { get; set; }

                    public long InventoriesValue { get; set; }
                }
            }
        }
    }
}
