/*
 * Holds two long amounts, both written even at 0. TotPersumptiveInc44ADA is stored as set and is
 * not derived from GrsReceipt.
 */
namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }

                    }
                }
            }
        }

    }
}
