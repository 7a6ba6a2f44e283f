/*
 * Describes one schedule for Newtonsoft.Json that mixes flat long figures with three optional
 * nested groups, each wrapping a list of detail rows. A group is dropped when null, and so are the
 * ExcNetAgriIncDtls and OthersIncDtls lists inside their groups. The IncNotChrgblAsPerDTAADtls
 * list has no such attribute. TotalExemptInc and the other figures are stored as set; nothing here
 * adds them up.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            public class ScheduleEIJson
            {
                public long InterestInc { get; set; }
                public long GrossAgriRecpt { get; set; }
                public long ExpIncAgri { get; set; }
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// These five figures have no null handling or ShouldSerialize method, so each is
                /// written even when 0.
                /// </summary>
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                
                /// <summary>
                /// A null group removes its whole key. A group that is present but holds a null
                /// list writes as {}, because that inner list is also filtered.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// Others is a standalone long beside the OthersInc group, and this class keeps no
                /// link between them. OthersInc rows of 400 and 600 leave Others at whatever the
                /// caller set.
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
                        /// PinCode is a long, so it is written as a JSON number rather than a
                        /// string.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// MeasurementOfLand is the only fractional value in this schedule, stored
                        /// as a double.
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
                        /// Has the same effect as the other ShouldSerialize methods, with the test
                        /// inverted. A non-empty OthNatOfInc is written; null or "" is left out.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            return false;
                        }
                        public long OthAmount { get; set; }
                    }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute. When IncNotChrgblAsPerDTAA is
                    /// present but its list is null, the key is written as null under default
                    /// settings.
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
                        /// <summary>
                        /// TRCFlag and the other strings in this row have no filter and are written
                        /// as given.
                        /// </summary>
                        public string TRCFlag { get; set; }
                    }
                }
            }
        }
    }
}
