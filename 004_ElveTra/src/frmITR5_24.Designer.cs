namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
        private bool blnLoadFormITR;
        private bool blnSaveReturn;
        private bool blnNewTaxRegime;
        private string filePath;
        private string strAssessmentYear;
        private string streReturnFile;
        private string streReturnFileRevised;
        private string streReturnFileIntimation;
        private string streReturnFileDefective;
        private System.Data.DataTable dtAssesseeInfo;
        private string xmlFile;
        private string strFileName;
        private string StrElement;
        private string strVar;
        private string strAckNo;
        private string strAckDate;
        private string strefilingPwd;
        private bool blnBPSetOff;
        private bool blnNonAck;
        private bool blnAMTApp;

        private const int ROMAN_CAPITAL = 1;
        private const int ROMAN_SMALL = 2;
    private System.Data.DataTable dt1;

    private short intM;
    private double dblDivIncome;
    private double dblOtherDivIncome;
    private double dblSTCGFMV11UAE2;
    private double dblSTCGFMV11UAE3;
    private double dblLTCGFMV11UAE2;
    private double dblLTCGFMV11UAE3;
    private double dblDividendIncome115AD1I;
    private double dblDividendIncome115A1AA;
    private double dblDividendIncome115AC1B;
    private double dblDividendIncome115ACA1A;
    private double dblDividentNonRes;
    }
}
