using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4_24 : System.Windows.Forms.Form
	{
		private void sprTDSOnOthThanSal_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 7].Value = (object)(Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 2].Value) + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 3].Value) - Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 4].Value));
		}

		private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTCSTotAmtClaimed.Text = Conversions.ToString(0);
			short row = default;
			short lastRow = checked((short)(sprTCS_Sheet1.NonEmptyRowCount - 1));
			row = 0;
			while (row <= lastRow)
			{
                txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(sprTCS_Sheet1.Cells[(int)row, 4].Value));
                checked { row += (short)1; }
			}
		}

		private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
            int row = default;
            int lastRow = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
			row = 0;
			while (row <= lastRow)
			{
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[row, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[row, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[row, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[row, 10].Value));
                checked { row += 1; }
			}
		}

		private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GB_Sheet1.Cells[e.Row, 9].Value = (object)(Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 8].Value));
		}

		private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
            int row = default;
            int lastRow = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
			row = 0;
			while (row <= lastRow)
			{
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[row, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[row, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[row, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[row, 10].Value));
                checked { row += 1; }
			}
		}

		private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GC_Sheet1.Cells[e.Row, 9].Value = (object)(Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 8].Value));
		}

		private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
            int row = default;
            int lastRow = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
			row = 0;
			while (row <= lastRow)
			{
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[row, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[row, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[row, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[row, 10].Value));
                checked { row += 1; }
			}
		}

		private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GD_Sheet1.Cells[e.Row, 9].Value = (object)(Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value));
		}

		private void btnPrev_Click(object sender, System.EventArgs e)
		{
			if (TabControl1.SelectedIndex > 0)
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
			}
		}

		private void sprNatureOfBusiness_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				var sheet = sprNatureOfBusiness_Sheet1;
				var target = sheet;
				target.RowCount = checked(sheet.RowCount + 1);
			}
		}

        private void sprNatureOfBusiness_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text;
			if (text.Contains("|"))
			{
				sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "|")[2]);
				sprNatureOfBusiness_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "|")[1]);
			}
		}
	}
}
