using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            // CHAPTER XIIG: ALTERNATE MINIMUM TAX CREDIT
            public class ScheduleAMTJson //  54 54 ALTERNATE MINIMUM TAX (AMT) PAID UNDER SECTION 115JC FOR DIFFERENT ASSESSMENT YEARS
            {
                /// <summary>
                /// All four amounts are always written and stored as given; nothing here computes
                /// the tax from the income.
                /// </summary>
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                /// <summary>
                /// Written as 0 when unset.
                /// </summary>
                public long TaxPayableUnderSec115JC { get; set; }
            }
        }
    }
}
