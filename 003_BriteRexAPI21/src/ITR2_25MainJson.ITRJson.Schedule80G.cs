/*
 * Models the 80G, 80GGA and 80GGC schedules for Newtonsoft.Json. Each schedule or category holds
 * rows of donee or donation details plus stored totals. Rows and totals carry the same cash,
 * other-mode, total and eligible split. AddressDetail80GJson is shared between the 80G donee rows
 * and the 80GGA rows. No total is derived from its rows here; each is set directly.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //Schedule80G
            public partial class Schedule80GJson
            {
                public partial class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// This category carries only the two totals and has no donee list.
                    /// </summary>
                    public long TotDon50PercentNoApprReqd { get; set; }

                    public long TotEligibleDon50Percent { get; set; }
                }

                public class Don100PercentApprReqdJson
                {
                    /// <summary>
                    /// A null DoneeWithPan is removed from the output. The matching list in
                    /// Don50PercentApprReqdJson has no such attribute, so there a null list is
                    /// written as null under default settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// The cash, other-mode and overall totals are separate properties. Nothing
                    /// checks that 3000 cash plus 7000 other mode matches an overall 10000.
                    /// </summary>
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50PercentApprReqdJson
                {
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// One donee row, used by both approval-required categories through their
                /// DoneeWithPan lists.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// ArnNbr is dropped when null; the other strings in this row have no filter
                    /// and are written even when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// DonationAmt sits beside its cash and other-mode parts, and all four amounts
                    /// are filled independently. A row with 2000 cash and 3000 other mode carries
                    /// 5000 only if the caller sets it.
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            //Schedule80GGA
            public class Schedule80GGAJson
            {
                /// <summary>
                /// Null list omitted; the four totals below have no filter and are written even
                /// when 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                /// <summary>
                /// One 80GGA row. Unlike the 80G donee row, it records a clause and an optional
                /// cash date.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Drops DonationAmtCashDate when it is null or empty. DonationDate in the
                    /// 80GGC rows has no such check and is written even when empty.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (string.IsNullOrEmpty(DonationAmtCashDate))
                            return false;
                        return true;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            //Schedule80GGC
            public class Schedule80GGCJSon
            {
                /// <summary>
                /// Null list omitted, as in the other schedules in this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }
                /// <summary>
                /// An 80GGC row identifies the payment by date, transaction reference and IFSC code
                /// rather than by a donee name or address.
                /// </summary>
                public class Schedule80GGCDetailsJson
                {
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
        }
    }
}
