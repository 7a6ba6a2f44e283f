/*
 * Holds two schedules for Newtonsoft.Json. ScheduleAMTJson has four standalone figures.
 * ScheduleAMTCJson has current-year figures, a list of per-year detail rows and column totals for
 * those rows. Every number is a stored long that these classes neither compute nor validate, and
 * none carries a filter, so zeros are written.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //ScheduleAMT
            public class ScheduleAMTJson
            {
                public long TotalIncItemPartBTI { get; set; }
                public long DeductionClaimUndrAnySec { get; set; }
                public long AdjustedUnderSec115JC { get; set; }
                public long TaxPayableUnderSec115JC { get; set; }
            }

            //ScheduleAMTC
            public class ScheduleAMTCJson
            {
                public long TaxSection115JC { get; set; }
                public long TaxOthProvisions { get; set; }
                public long AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// Omitted when null; each row carries its own AssYr string.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// CurrAssYr is not checked and is written as given; under default settings, a null
                /// is written as null.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurrYrAmtCreditFwd { get; set; }
                public long CurrYrCreditCarryFwd { get; set; }

                /// <summary>
                /// TotAMTGross through TotBalAMTCreditCF line up by name with the row columns Gross
                /// through BalAmtCreditCarryFwd but are set directly. Rows with Gross of 500 and
                /// 300 give 800 here only if the caller stores it.
                /// </summary>
                public long TotAMTGross { get; set; }

                public long TotSetOffEys { get; set; }

                public long TotBalBF { get; set; }

                public long TotAmtCreditUtilisedCY { get; set; }

                public long TotBalAMTCreditCF { get; set; }

                public long TaxSection115JD { get; set; }

                public long AmtLiabilityAvailable { get; set; }

                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// AssYr is a plain string with no format check, and it is written even when
                    /// null.
                    /// </summary>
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
