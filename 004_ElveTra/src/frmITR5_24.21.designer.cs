using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		private void txtHPTotal_TextChanged(object sender, EventArgs e)
		{
			this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHPTotal.Text) < 0.0, 0, Conversion.Val(this.txtHPTotal.Text))));
			if (Conversion.Val(this.txtHPTotal.Text) < 0.0)
			{
				this.txtHPLoss.Text = Conversions.ToString(Conversion.Val((object)(-Conversion.Val(this.txtHPTotal.Text))));
				this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = RuntimeHelpers.GetObjectValue(0);
			}
			else
			{
				this.txtHPLoss.Text = "";
				this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = this.txtHPTotal.Text;
			}
			this.sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprCurrYearSetoff), 0, 0));
		}

		private void sprHouseProperty_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (e.Row != 4) return;
			if (Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, e.Column].Value, false, false))
			{
				this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = RuntimeHelpers.GetObjectValue(1);
			}
			else
			{
				this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = RuntimeHelpers.GetObjectValue(0);
			}
		}
	}
}
