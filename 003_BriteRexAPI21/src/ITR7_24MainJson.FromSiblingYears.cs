// Nested classes that ITR7_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        partial class ITR7Json
        {
            partial class PartB_TI2Json
            {
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// These nested types produce the same JSON shape as the CapGainJson classes in the
                /// other parts. ShortTermJson and LongTermJson here are siblings rather than
                /// nested, which only changes the C# type names, not the JSON output.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// These nested types repeat the shape of the classes in PartB_TIJson and
                /// PartB_TI3Json, but they are distinct CLR types. An instance built for one part
                /// cannot be assigned to another part's property. Values must be copied field by
                /// field.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
            }
        }
    }
}
