/*
 * Holds a list of persons for Newtonsoft.Json, each with a name, optional PAN and Aadhaar strings,
 * a relationship string, an amount and a head string. The PAN and Aadhaar fields are written only
 * when non-empty, through Newtonsoft's ShouldSerialize naming convention.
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
            public class ScheduleSPIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so a person with no PAN produces no
                    /// PANofSpecPerson key at all.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofSpecPerson))
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// The method below repeats this property's name exactly. If either is renamed
                    /// alone, the link breaks and a null value is written as null.
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        else return false;
                    }
                    public string ReltnShip { get; set; }
                    public long AmtIncluded { get; set; }
                    public string HeadIncIncluded { get; set; }
                }
            }
        }
    }
}
