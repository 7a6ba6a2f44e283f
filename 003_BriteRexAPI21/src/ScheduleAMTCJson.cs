/*
 * Carries a credit schedule for Newtonsoft.Json: scalar tax and credit figures, an optional list
 * of per-assessment-year rows, current-year values and totals. The totals and balances are plain
 * fields with no arithmetic here, so the code that fills them must keep any relationship between
 * row values and the Tot fields.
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
            // CHAPTER XIIG: ALTERNATE MINIMUM TAX CREDIT
            public class ScheduleAMTCJson //  55 55 DETAILS OF TAX CREDIT AVAILABLE IN SUCH ASSESSMENT YEAR
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// Left out of the JSON when null, but an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }

                public long TotAMTGross { get; set; }
                public long TotSetOffEys { get; set; }
                public long TotBalBF { get; set; }
                public long TotAmtCreditUtilisedCY { get; set; }
                public long TotBalAMTCreditCF { get; set; }
                public long TaxSection115JD { get; set; }
                public long AmtLiabilityAvailable { get; set; }


                /// <summary>
                /// One row per assessment-year string. The year is free text and is not checked or
                /// ordered here.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }
                    public long Gross { get; set; }
                    public long AmtCreditSetOfEy { get; set; }
                    public long AmtCreditBalBroughtFwd { get; set; }
                    public long AmtCreditUtilized { get; set; }
                    public long BalAmtCreditCarryFwd { get; set; }
                }
            }
        }
    }
}
