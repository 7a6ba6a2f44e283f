// Nested classes that ITR3U_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the nearest year that declares it.
			/// <summary>
			/// All four amounts are always written, so a filer without books still sends four 0
			/// values if none are set.
			/// </summary>
			public class NobooksofaccbsJSon
			{
				public long TotSundryDbtAmt { get; set;
				}
				public long TotSundryCrdAmt { get; set;
				}
				public long TotStkInTradAmt { get; set;
				}
				public long CashBalAmt { get; set;
				}
			}
        }
    }
}
