namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCTotal { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCOther { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot80EE { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot80E { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot80EEB { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80EEAStampValue { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot80EEA { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot80C { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1 { get; set; }
    }
}
