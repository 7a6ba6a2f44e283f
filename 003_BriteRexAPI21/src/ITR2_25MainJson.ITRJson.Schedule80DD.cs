/*
 * Carries one deduction record as a flat set of properties for Newtonsoft.Json. Every string
 * except NatureOfDisability is paired with a ShouldSerialize method. Json.NET finds that method by
 * name and calls it while writing, so a null or empty value drops out of the JSON.
 * NatureOfDisability relies on NullValueHandling.Ignore instead, which drops only null.
 * DeductionAmount has no guard.
 */
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //Schedule80DD
            public class Schedule80DDJSon
            {
                /// <summary>
                /// For example, NatureOfDisability = "" is still written as an empty string,
                /// whereas TypeOfDisability = "" is omitted by the method below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public string TypeOfDisability { get; set; }
                /// <summary>
                /// Json.NET links this method to TypeOfDisability only through the name
                /// ShouldSerialize plus the property name. If one is renamed without the other, the
                /// check stops running and the property is written even when null or empty.
                /// </summary>
                public bool ShouldSerializeTypeOfDisability()
                {
                    if (string.IsNullOrEmpty(TypeOfDisability))
                        return false;
                    return true;
                }

                /// <summary>
                /// A long, so it is written even when 0; only the strings in this class are
                /// filtered.
                /// </summary>
                public long DeductionAmount { get; set; }

                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    return true;
                }

                /// <summary>
                /// These checks run only when writing; reading JSON still fills any of these
                /// properties that appear in the input.
                /// </summary>
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    return true;
                }

                /// <summary>
                /// Same rule as DependentPan: the key appears only when the string has at least one
                /// character.
                /// </summary>
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    return true;
                }

                public string Form10IAFilingDate { get; set; }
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

                /// <summary>
                /// Like the form fields above, UDIDNum is written as given once non-empty; its
                /// format is not checked here.
                /// </summary>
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
