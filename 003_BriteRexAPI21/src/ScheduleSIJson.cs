/*
 * Holds rows of section code, rate, income and tax, plus two totals, for Newtonsoft.Json. Nothing
 * here multiplies the rate by the income or sums the rows into the totals.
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
                    /// A double, so fractional rates such as 7.5 keep their decimal part.
                    /// </summary>
                    public double SplRatePercent { get; set; }

                    public long SplRateInc { get; set; }
                    public long SplRateIncTax { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Unlike the string checks elsewhere, this tests a number: 0 removes
                    /// SplTaxIncome, while any other value, including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else return true;
                    }
                }
            }
        }
    }
}
