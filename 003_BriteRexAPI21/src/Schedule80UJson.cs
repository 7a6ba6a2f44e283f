/*
 * Shapes one disability-deduction record for Newtonsoft.Json. The two disability strings use a
 * null-only rule. The form date, the acknowledgement numbers and UDIDNum use ShouldSerialize
 * methods that also drop empty strings, so "" is handled differently in the two groups.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                /// <summary>
                /// Null removes the key, but "" is written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }

                public long DeductionAmount { get; set; }
                public string Form10IAFilingDate { get; set; }
                /// <summary>
                /// Newtonsoft calls this by name. For null or "" it returns false, and
                /// Form10IAFilingDate is left out.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(FormAckNum11A))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Same blank check as above. Renaming the property without this method would make
                /// a null UDIDNum appear as null in the output.
                /// </summary>
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }



            }
        }
    }
}
