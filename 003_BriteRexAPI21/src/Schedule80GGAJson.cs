/*
 * Represents donation rows and four totals for a schedule, with amounts split into cash and other
 * modes, for Newtonsoft.Json. Each row carries a clause string, donee name and PAN, an address
 * object and amounts. The code does not compute the totals from the rows, so callers must fill
 * both.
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
            public class Schedule80GGAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// No null rule, so under default settings a row without an address writes the
                    /// key as null.
                    /// </summary>
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Drops the cash date only when it is null or empty, so a row with
                    /// DonationAmtCash of 0 but a date string set still writes the date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (!string.IsNullOrEmpty(DonationAmtCashDate))
                            return true;
                        else return false;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
        }
    }
}
