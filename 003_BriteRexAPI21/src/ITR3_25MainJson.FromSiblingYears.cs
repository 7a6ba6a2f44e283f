// Nested classes that ITR3_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                /// <summary>
                /// AddressDetail80GJson has no ShouldSerializePinCode, so a PinCode of 0 is written
                /// as 0 here, unlike the other address types.
                /// </summary>
                public long PinCode { get; set; }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class OthersIncDtlsExemptJson
            {
                public string NatureofDescDivName { get; set; }

                /// <summary>
                /// OthDividendAmt and NatureofDescDivName are always written, even when they are 0
                /// or null.
                /// </summary>
                public long OthDividendAmt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by name before writing OthNatOfInc, so a null or
                    /// empty value leaves the key out of the JSON entirely rather than writing ""
                    /// or null. Renaming the property without renaming this method silently turns
                    /// the check off.
                    /// </summary>
                    public Boolean ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class OthersIncJson
            {
                /// <summary>
                /// A null OthersIncDtls omits the key, but a non-null empty list is written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }

                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    public string SectionClmd { get; set; }

                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// YrInWhichAssetAcq and DateofWithdrawalBE are omitted when null or empty, so
                    /// a row claiming one section need not supply fields that belong to another.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }


                    public long AmtUtilized { get; set; }

                    public long AmtUnutilized { get; set; }

                    public string DateofWithdrawalBE { get; set; }

                    public bool ShouldSerializeDateofWithdrawalBE()
                    {
                        if (!String.IsNullOrEmpty(DateofWithdrawalBE))
                            return true;
                        else
                            return false;
                    }
                }
            }
        }
    }
}
