/*
 * Carries one record of two strings and three long amounts for Json.NET. With no ShouldSerialize
 * methods or attributes, every property is written: strings as null when unset and amounts as 0
 * when unset. PresumptiveIncome is stored as set and not computed from TonnageCapacity or
 * HoldingPeriod.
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
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }
                }
            }
        }
    }
}
