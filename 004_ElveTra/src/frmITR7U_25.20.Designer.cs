using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		private void ITRTab_Click(object sender, EventArgs e)
		{
			if (this.ITRTab.SelectedIndex == 31)
			{
				this.CheckJsonForValidation(0);
			}
			else
			{
				this.SetSpreadWidth(checked((short)this.ITRTab.SelectedIndex));
			}
		}
	}
}
