using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	[DesignerGenerated()]
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{

		internal virtual ComboBox cboReturnCode { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1 { get; set; }

		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1 { get; set; }
	}
}
