using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtGrossAgri { get; set; }
        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtISchEITotal { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNetAgriIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtExpenditureIncome { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeductionAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD1BAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCCAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80DAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80DDAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80DDBAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGCAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGAAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80QQBAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80RRBAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80UAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80TTAAllowable { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80TTBAllowable { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtExemptPass { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEBAllowable { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEAAllowable { get; set; }
    }
}
