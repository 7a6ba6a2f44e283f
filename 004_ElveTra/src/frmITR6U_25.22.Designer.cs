using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1 { get; set; }
    }
}
