/*
 * Describes a nested health-deduction block for Newtonsoft.Json, made of amount fields plus two
 * optional insurance-detail objects. Four detail wrapper types share one shape: a list of insurer,
 * policy and amount rows and a TotalPayments figure. Nothing here sums the rows, so the caller
 * must keep TotalPayments consistent with the list. Property names are used as JSON keys as
 * written.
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
            public partial class Schedule80DJson
            {
                
                public partial class Sec80DSelfFamSrCtznHealthJson
                {
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// A string flag rather than a bool, so whatever text the caller sets is
                    /// written as is.
                    /// </summary>
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// When no parent insurance detail is set, the whole key is left out instead of
                    /// being written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /// <summary>
                    /// Same null-omission rule as the non-senior parent detail above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }



                    public class Sec80DSelfFamHIDtlsJson
                    {
                        /// <summary>
                        /// Carries no null rule, so with default settings a null list inside a
                        /// present wrapper is written as null.
                        /// </summary>
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DSelfFamSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DParentsHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    public class Sec80DParentsSrCtznHIDtlsJson
                    {
                        public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                        public long TotalPayments { get; set; }
                    }
                    /// <summary>
                    /// One policy row reused by all four wrappers, so a change here alters every
                    /// one of them.
                    /// </summary>
                    public class Sch80DInsDtlsJson
                    {
                        public string InsurerName { get; set; }
                        public string PolicyNo { get; set; }
                        public long HealthInsAmt { get; set; }
                    }

                }
                
            }
        }
    }
}
