using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;


namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprDeduct9;
		}
	}
}
