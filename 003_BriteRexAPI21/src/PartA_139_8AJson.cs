/*
 * Data classes for the updated-return part of the document, serialized with Newtonsoft.Json:
 * identity fields, earlier-filing details, reasons for updating income, and
 * unabsorbed-depreciation years. The nested types are declared inside PartA_139_8AJson, and its
 * properties refer to them by their short names. As elsewhere, ShouldSerialize methods drop null
 * or empty strings, and NullValueHandling.Ignore drops null objects and lists.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {          
                public partial class PartA_139_8AJson
                {
                    /// <summary>
                    /// The initializer runs on construction, so an object never assigned a year
                    /// still writes "2021". Deserialization replaces it only when the input has the
                    /// key.
                    /// </summary>
                    public string AssessmentYear { get; set; } = "2021";

                    public string PAN { get; set; }

                    public string Name { get; set; }

                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Aadhaar number and enrolment id are each dropped independently when null or
                    /// "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarEnrolmentId { get; set; }
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }

                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// The method is named for PreviouslyFiledForThisAY_139_8A and tests that
                    /// property. PreviouslyFiledForThisAY has no method of its own and is written
                    /// unconditionally.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        else
                            return true;
                    }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                /// <summary>
                /// Omitted when null. Inside it, only ITRForm is filtered; AcknowledgementNo and
                /// OrigRetFiledDate are written whenever the object is present.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                /// <summary>
                /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod have no
                /// filter and are written even when null.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }

                public string ITRFormUpdatingInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }

                public string UpdatedReturnDuringPeriod { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }



                public partial class UpdatingIncJson
                {
                    /// <summary>
                    /// No attribute, so a present UpdatingInc writes this key even when the list is
                    /// null.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// DateofNotice and DIN are checked separately, so either can appear without
                    /// the other.
                    /// </summary>
                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                public partial class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                public partial class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }

                    /// <summary>
                    /// The chain RetrntoRedCarriedFL, UDYear, UnabsorbedDepreciationYearDtls is
                    /// dropped at whichever level is null first. UnabsorbedDepreciation itself is
                    /// written even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                public partial class UDYearJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                    public partial class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }

                            public string ReturnFiledEffectFlg { get; set; }
                            /// <summary>
                            /// Within each year entry, only ReturnFiledEffectFlg is dropped when
                            /// empty. UnabsorbedDepreciationYear and ReturnType are always written.
                            /// </summary>
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }

                            public string ReturnType { get; set; }
                        }
                    }
                }

                public partial class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }

                    public string AcknowledgementNo { get; set; }

                    public string OrigRetFiledDate { get; set; }
                }
            }
        }

        }
}
