/*
 * Holds SplCodeRateTax rows for Newtonsoft.Json, each with a SecCode, a percentage and three
 * amounts, plus two stored totals. The totals are not summed from the rows here.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //ScheduleSI
            public class ScheduleSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }
                    /// <summary>
                    /// SplRatePercent is a double, the only fractional field here.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Drops SplTaxIncome only when it is exactly 0; any other value, negative
                    /// included, is written. For example, 0 is omitted and 1500 appears as 1500.
                    /// The other longs in this row have no such check.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if(SplTaxIncome == 0)
                            return false;
                        return true;
                    }
                }
            }
        }
    }
}
