/*
 * Holds six long amounts that Json.NET always writes, even at 0. This class checks nothing and
 * adds nothing, so any relation between the amounts rests with whoever fills them.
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
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        /// <summary>
                        /// TotPersumptiveInc44AD is not derived from GrsTrnOverOrReceipt,
                        /// GrsTrnOverBank or GrsTrnOverAnyOthMode here. A mismatch is written
                        /// unchanged.
                        /// </summary>
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }
                }
            }
        }
    }
}
