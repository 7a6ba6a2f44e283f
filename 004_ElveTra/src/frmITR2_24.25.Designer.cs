#pragma warning disable 809
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1 { get; set; }
		internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1 { get; set; }
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1 { get; set; }
		internal virtual TextBox txttotVDA { get; set; }
	}
}
