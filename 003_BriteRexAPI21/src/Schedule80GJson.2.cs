/*
 * Maps the Schedule80G block as four sibling objects: Don100Percent, Don50PercentNoApprReqd,
 * Don100PercentApprReqd and Don50PercentApprReqd. Each holds a DoneeDetail list of DoneeDetailJson
 * rows and its own cash, other-mode, total and eligible sums, and four schedule-wide long totals
 * sit alongside them. No member computes anything; every sum is stored as assigned. Each reference
 * member marked JsonProperty with NullValueHandling.Ignore is left out of Json.NET output while
 * null, so an unused block simply disappears. On reading, a JSON null for such a member is
 * skipped.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class Schedule80GJson
                {
                    /// <summary>
                    /// This property-level Ignore overrides the serializer-wide null setting for
                    /// this member only. A null here drops the key instead of writing null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }

                    /// <summary>
                    /// These four longs have no attribute and can't be null. Under Json.NET's
                    /// default settings they are written even when they are 0.
                    /// </summary>
                    public long TotalDonationsUs80GCash { get; set; }

                    public long TotalDonationsUs80GOtherMode { get; set; }

                    public long TotalDonationsUs80G { get; set; }

                    public long TotalEligibleDonationsUs80G { get; set; }

                    #region Inner Classes

                    #region Don100PercentJson
                    public class Don100PercentJson
                    {
                        /// <summary>
                        /// A null list is omitted, but an empty list is not null: new
                        /// List&lt;DoneeDetailJson&gt;() is written as "DoneeDetail": [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }

                        public long TotDon100PercentCash { get; set; }

                        public long TotDon100PercentOtherMode { get; set; }

                        public long TotDon100Percent { get; set; }

                        public long TotElgDon100Percent { get; set; }
                    }
                    #endregion

                    #region Don50PercentNoApprReqdJson
                    public class Don50PercentNoApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }

                        public long TotDon50PercentNoApprReqdCash { get; set; }

                        public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                        public long TotDon50PercentNoApprReqd { get; set; }

                        public long TotElgDon50PercentNoApprReqd { get; set; }
                    }
                    #endregion

                    #region Don100PercentApprReqdJson
                    public class Don100PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }

                        public long TotDon100PercentApprReqdCash { get; set; }

                        public long TotDon100PercentApprReqdOtherMode { get; set; }

                        /// <summary>
                        /// These carry the same names as TotDon100Percent and TotElgDon100Percent
                        /// in Don100PercentJson. They don't collide in output because each sits
                        /// under its own parent object, but a search for the key finds both.
                        /// </summary>
                        public long TotDon100Percent { get; set; }

                        public long TotElgDon100Percent { get; set; }
                    }
                    #endregion

                    #region Don50PercentApprReqdJson
                    public class Don50PercentApprReqdJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DoneeDetailJson> DoneeDetail { get; set; }

                        public long TotDon50PercentApprReqdCash { get; set; }

                        public long TotDon50PercentApprReqdOtherMode { get; set; }

                        public long TotDon50PercentApprReqd { get; set; }

                        public long TotElgDon50PercentApprReqd { get; set; }
                    }
                    #endregion

                    #region DoneeDetailJson
                    /// <summary>
                    /// One row shape shared by all four blocks, so a change here alters every
                    /// DoneeDetail list at once.
                    /// </summary>
                    public class DoneeDetailJson
                    {
                        public string DoneeName { get; set; }

                        public string DoneePAN { get; set; }

                        /// <summary>
                        /// Has no null-handling attribute, so a missing address is written
                        /// according to the serializer's global setting.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }

                        public long DonationAmtCash { get; set; }

                        public long DonationAmtOtherMode { get; set; }

                        public long DonationAmt { get; set; }

                        /// <summary>
                        /// Stored independently of DonationAmt. Nothing here caps it at DonationAmt
                        /// or fills it from the cash and other-mode amounts.
                        /// </summary>
                        public long DonationElgAmt { get; set; }
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}
