/*
 * Carries one deduction record for Newtonsoft.Json, shaped like Schedule80DDJSon but without the
 * dependent fields. The two disability strings are filtered only when null, through
 * NullValueHandling.Ignore. The form strings and UDIDNum have ShouldSerialize methods that also
 * drop empty strings. DeductionAmount is written even when 0.
 */
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //Schedule80U
            public class Schedule80UJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                /// <summary>
                /// Unlike Schedule80DDJSon, TypeOfDisability here is dropped only when null, so an
                /// empty string is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }

                public long DeductionAmount { get; set; }

                public string Form10IAFilingDate { get; set; }
                /// <summary>
                /// Json.NET calls this by name while writing; null or empty leaves
                /// Form10IAFilingDate out.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    return true;
                }

                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    return true;
                }

                public string FormAckNum11A { get; set; }
                public bool ShouldSerializeFormAckNum11A()
                {
                    if (string.IsNullOrEmpty(FormAckNum11A))
                        return false;
                    return true;
                }

                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    return true;
                }
            }
        }
    }
}
