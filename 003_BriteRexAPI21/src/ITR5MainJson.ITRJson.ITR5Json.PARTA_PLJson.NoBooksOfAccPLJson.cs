/*
 * Contributes five long amounts to the partial NoBooksOfAccPLJson class. Json.NET writes them all
 * even at 0 because none is gated by an attribute or a ShouldSerialize method.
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
                    public partial class NoBooksOfAccPLJson
                    {

                        public long GrsRcptOtherModePrf { get; set; }
                        public long GrossProfitPrf { get; set; }
                        public long ExpensesPrf { get; set; }
                        public long NetProfitPrf { get; set; }
                        /// <summary>
                        /// TotBusinessProfession is stored as set and is not computed from the four
                        /// amounts above.
                        /// </summary>
                        public long TotBusinessProfession { get; set; }
                    }
                }
            }
        }
    }
}
