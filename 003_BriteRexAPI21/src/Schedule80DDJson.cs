/*
 * Shapes one disability-deduction record for Newtonsoft.Json output. Most string fields are paired
 * with a ShouldSerialize method, which Newtonsoft calls by name to decide whether to write that
 * field. Each of these methods returns false for a null or empty string, so those keys are left
 * out of the output instead of appearing as null or "". DeductionAmount has no such rule.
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
            public class Schedule80DDJSon
            {
                /// <summary>
                /// Only null is dropped here, so an empty NatureOfDisability is still written as
                /// "", unlike the fields below that use ShouldSerialize.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public string TypeOfDisability { get; set; }

                /// <summary>
                /// Newtonsoft finds this method by the name ShouldSerialize plus the property name,
                /// so renaming TypeOfDisability without renaming this method silently stops the
                /// check. Example: "" or null returns false and the key is left out, while "x"
                /// returns true.
                /// </summary>
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// No omission rule, so with default serializer settings a zero amount is still
                /// written as 0.
                /// </summary>
                public long DeductionAmount { get; set; }

                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    else
                        return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    else
                        return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    else
                        return true;
                }
                public string Form10IAFilingDate { get; set; }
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
