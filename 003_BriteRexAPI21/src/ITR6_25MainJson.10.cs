/*
 * Defines the JSON shape of the start-up shareholding part of ScheduleSHJSon as three optional
 * lists of row objects. The first list holds shareholders at the end of the previous year, the
 * second holds share application money, and the third holds shareholders at any time in the
 * previous year. Json.NET decides what to write through two mechanisms: NullValueHandling.Ignore
 * drops a list left null, and each public ShouldSerializeX method, matched to property X by its
 * name, drops that string when it is null or empty. Nothing here validates or computes values;
 * callers fill the objects before serializing and read them back after deserializing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleSHJSon
            {
                public class ShrhldngStartUpsJson
                {
                    /// <summary>
                    /// Only a null list is left out. An empty list is not null, so it is still
                    /// written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }

                    /// <summary>
                    /// One row per shareholder. PAN, Aadhaar, NewShareholderPAN and
                    /// NewShareholderAadhaar are dropped when null or empty. The other strings and
                    /// all numeric fields have no per-member rule, so a numeric zero is still
                    /// written.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }

                        public string ShareholderCategory { get; set; }

                        public string ShareType { get; set; }

                        public string PAN { get; set; }
                        /// <summary>
                        /// Json.NET pairs this method with PAN by name and skips the property when
                        /// it returns false. With PAN null or empty, the output has no PAN key at
                        /// all rather than an empty value. Reading JSON is unaffected, so a missing
                        /// key simply leaves PAN null.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(this.PAN)) return false; else return true;
                        }

                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true;
                        }

                        public string AllotmentDate { get; set; }

                        /// <summary>
                        /// The count is a 64-bit integer, while the face value and issue price that
                        /// follow are doubles.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public double IssuePricePerShare { get; set; }

                        public long PaidUpValuePerShare { get; set; }

                        public string CeaseShareholderDate { get; set; }

                        public string CessationMode { get; set; }

                        /// <summary>
                        /// NewShareholderPAN and NewShareholderAadhaar follow the same
                        /// omit-when-empty rule, so a row that leaves them unset carries neither
                        /// key.
                        /// </summary>
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderPAN)) return false; else return true;
                        }

                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderAadhaar)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Row for share application money. Here ShareType, ShareTypeOthers and Aadhaar
                    /// are the omit-when-empty strings while PAN is always written, which is the
                    /// reverse of PAN's rule in the any-time class.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }

                        public string ApplicantCategory { get; set; }

                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShareType)) return false; else return true;
                        }

                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) return false; else return true;
                        }

                        public string PAN { get; set; }

                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true;
                        }

                        public string ApplicationDate { get; set; }

                        public long NumberOfSharesApplied { get; set; }

                        public double FaceValuePerShare { get; set; }

                        /// <summary>
                        /// ProposedIssuePrice and the money and premium amounts are longs, whereas
                        /// FaceValuePerShare above is a double.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }

                        public long ShareApplicationMoney { get; set; }

                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// Shares its leading fields with the any-time class but ends with SharePremium
                    /// instead of the cessation fields. Its omit-when-empty strings are ShareType,
                    /// ShareTypeOthers and Aadhaar, not PAN.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }

                        public string ShareholderCategory { get; set; }

                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShareType)) return false; else return true;
                        }

                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) return false; else return true;
                        }

                        public string PAN { get; set; }

                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) return false; else return true;
                        }

                        public string AllotmentDate { get; set; }

                        public long NumberOfSharesHeld { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public double IssuePricePerShare { get; set; }

                        public long PaidUpValuePerShare { get; set; }

                        public long SharePremium { get; set; }
                    }
                }
            }
        }
    }
}
