/*
 * Holds a list of SpecifiedPersonJson rows for Newtonsoft.Json. Each row has a name, a
 * relationship, an amount and a head of income, plus two identifier strings that are written only
 * when filled.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //ScheduleSPI
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// PANofSpecPerson is written only when non-empty; null and "" both drop the
                    /// key. The same rule covers AaadhaarOfSpecPerson below, so a row may carry
                    /// either identifier, both or neither.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if(!string.IsNullOrEmpty(PANofSpecPerson))
                            return true;
                        return false;
                    }
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// ReltnShip, HeadIncIncluded and SpecifiedPersonName have no filter of their
                    /// own, so under default settings a null is written as null.
                    /// </summary>
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }
        }
    }
}
