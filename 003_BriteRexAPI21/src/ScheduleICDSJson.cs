/*
 * Holds ScheduleICDSJson as ten long auto-properties, from ConstContractsAmt to
 * TotalNetAmtNegative, each starting at 0, with no logic.
 */
namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleICDSJson
                {
                    public long ConstContractsAmt { get; set; }

                    public long RevenueRcgAmt { get; set; }

                    public long TangibleFixedAsset { get; set; }

                    public long ForeignExgRates { get; set; }

                    public long GovtGrants { get; set; }

                    public long Securities { get; set; }

                    public long BorrowingCosts { get; set; }

                    public long ProvAssets { get; set; }

                    /// <summary>
                    /// Neither TotalNetAmt nor TotalNetAmtNegative is computed from the eight
                    /// amounts above; both hold only what the caller assigns.
                    /// </summary>
                    public long TotalNetAmt { get; set; }

                    public long TotalNetAmtNegative { get; set; }
                }
            }
        }
    }
}
