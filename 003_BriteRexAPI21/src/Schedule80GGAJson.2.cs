/*
 * Models the Schedule80GGA block as a list of DonationDtlsSciRsrchRuralDevJson rows plus four long
 * totals. No code here derives the totals from the rows. The only behavior is
 * ShouldSerializeDonationAmtCashDate, which serializers that follow the ShouldSerialize naming
 * pattern, such as Json.NET, call to decide whether to write that date.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class Schedule80GGAJson
                {
                    public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                    public long TotalDonationAmtCash80GGA { get; set; }

                    public long TotalDonationAmtOtherMode80GGA { get; set; }

                    public long TotalDonationsUs80GGA { get; set; }

                    public long TotalEligibleDonationAmt80GGA { get; set; }

                    #region Inner Classes

                    #region DonationDtlsSciRsrchRuralDevJson
                    public class DonationDtlsSciRsrchRuralDevJson
                    {
                        public string RelevantClauseUndrDedClaimed { get; set; }

                        public string NameOfDonee { get; set; }

                        /// <summary>
                        /// The same AddressDetail80GJson type is used for the donee rows of
                        /// Schedule80G and Schedule80RA.
                        /// </summary>
                        public AddressDetail80GJson AddressDetail { get; set; }

                        public string DoneePAN { get; set; }
                        public long DonationAmtCash { get; set; }

                        public string DonationAmtCashDate { get; set; }

                        /// <summary>
                        /// Returns false for null or "", so the key is left out entirely. A value
                        /// of " " is not empty, so it returns true and the blank date is written.
                        /// </summary>
                        public bool ShouldSerializeDonationAmtCashDate()
                        {
                            if (String.IsNullOrEmpty(this.DonationAmtCashDate))
                                return false;

                            return true;
                        }

                        public long DonationAmtOtherMode { get; set; }

                        public long DonationAmt { get; set; }

                        public long EligibleDonationAmt { get; set; }
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}
