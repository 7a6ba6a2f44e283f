/*
 * Groups exempt-income figures for Newtonsoft.Json: scalar amounts, three optional nested blocks
 * that each wrap a list of detail rows, and a TotalExemptInc field. The scalar fields,
 * TotalExemptInc included, have no omission rule and are not derived from one another here, so the
 * caller must set the total. A null nested block drops out of the output entirely.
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
            public class ScheduleEIJson // chapter 28 29
            {
                public long InterestInc { get; set; }
                
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// A null block drops the whole key, while a present block with a null inner list
                /// drops only that list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// A single long alongside the OthersInc block, and nothing here ties it to the sum
                /// of the OthAmount values.
                /// </summary>
                public long Others { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                public long IncNotChrgblToTax { get; set; }
                public long PassThrIncNotChrgblTax { get; set; }

                public long TotalExemptInc { get; set; }



                public class ExcNetAgriIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// Stored as a number, so it is written without quotes.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A double, the only fractional field in this block, so it is written with
                        /// its decimal part, e.g. 2.5.
                        /// </summary>
                        public double MeasurementOfLand { get; set; }
                        public string AgriLandOwnedFlag { get; set; }
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }
                public class OthersIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Drops OthNatOfInc when it is null or "". NatureDesc and OthAmount in the
                        /// same row have no such rule.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            else return false;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// No null rule here, so under default settings a present IncNotChrgblAsPerDTAA
                    /// with a null list writes the list as null.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }
                        public string NatureOfIncome { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ArticleOfDTAA { get; set; }
                        public string HeadOfIncome { get; set; }
                        public string TRCFlag { get; set; }
                    }
                }
            }
        }
    }
}
