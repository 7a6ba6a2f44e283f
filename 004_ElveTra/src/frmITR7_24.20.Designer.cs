using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private System.Data.DataTable dtLTCG_2a;
        private System.Data.DataTable dtLTCG_DeemedInc;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtLTCG_Land;
        private System.Data.DataTable dtLTCG_LandDed;
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1 { get; set; }
    }
}
