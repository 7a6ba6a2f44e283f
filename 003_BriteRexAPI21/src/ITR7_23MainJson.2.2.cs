namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
        }
    }
}
