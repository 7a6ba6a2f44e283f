#pragma warning restore IDE1006 // Naming Styles
namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1 { get; set; }
    }
}
