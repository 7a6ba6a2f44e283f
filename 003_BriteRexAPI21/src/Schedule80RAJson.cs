/*
 * Models the Schedule80RA block as a list of DonationDtlsRsrchAssctnJson rows plus four long
 * totals. No code here derives the totals from the rows.
 */
using System.Collections.Generic;

namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class Schedule80RAJson
                {
                    public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }

                    public long TotalDonationAmtCash80RA { get; set; }

                    public long TotalDonationAmtOtherMode80RA { get; set; }

                    public long TotalDonationsUs80RA { get; set; }

                    public long TotalEligibleDonationAmt80RA { get; set; }

                    #region Inner Classes

                    #region DonationDtlsRsrchAssctnJson
                    public class DonationDtlsRsrchAssctnJson
                    {
                        public string NameOfDonee { get; set; }

                        public AddressDetail80GJson AddressDetail { get; set; }

                        public string DoneePAN { get; set; }

                        /// <summary>
                        /// The row amounts here are strings, unlike the long totals above and the
                        /// long amounts in the Schedule80GGA rows. They travel as quoted JSON text,
                        /// so "1500" must be parsed before any arithmetic.
                        /// </summary>
                        public string DonationAmtCash { get; set; }

                        public string DonationAmtOtherMode { get; set; }

                        public string DonationAmt { get; set; }

                        public string EligibleDonationAmt { get; set; }
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}
