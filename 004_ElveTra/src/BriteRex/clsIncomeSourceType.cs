/*
 * Pairs an income source type code with its description through two string properties whose
 * backing fields start empty, so unassigned values read as empty strings rather than null.
 */
namespace BriteRex
{
    class clsIncomeSourceType
    {
        string strIncomeSourceTypeCode = "";
        string strIncomeSourceTypeDesc = "";

        public string IncomeSourceTypeCode
        {
            get { return strIncomeSourceTypeCode; }
            set { strIncomeSourceTypeCode = value; }
        }
        public string IncomeSourceTypeDesc
        {
            get { return strIncomeSourceTypeDesc; }
            set { strIncomeSourceTypeDesc = value; }
        }
    }
}
