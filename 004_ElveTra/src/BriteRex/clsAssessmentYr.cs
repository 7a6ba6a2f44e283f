/*
 * Pairs an assessment year code with its description through two string properties; both start as
 * empty strings, so reading them before assignment gives empty text, not null.
 */
namespace BriteRex
{
    class clsAssessmentYr
    {
        string strAssessmentYrCode = "";
        string strAssessmentYrDesc = "";

        public string AssessementYrCode
        {
            get { return strAssessmentYrCode; }
            set { strAssessmentYrCode = value; }
        }
        public string AssessementYrDesc
        {
            get { return strAssessmentYrDesc; }
            set { strAssessmentYrDesc = value; }
        }
    }
}
