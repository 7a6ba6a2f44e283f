/*
 * Event handlers on a partial form that keep derived figures in step as the user edits FarPoint
 * Spread grids and text boxes. Grid Change handlers walk the non-empty rows, fill computed columns
 * and re-sum chosen columns into summary text boxes. They use Conversion.Val, so blank or
 * non-numeric cells count as zero. Text-change handlers net values or copy them into fixed cells
 * of other sheets. MouseDown handlers record the clicked grid in the shared
 * TPITRMod1.activeSpread. Results are stored back as text, so later handlers parse them again
 * through Val.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using System.Data.Common;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.FileIO;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		private void spr80GGC_Change(object sender, ChangeEventArgs e)
		{
			// All four boxes are reset first because the loop adds each row to the box's current
			// text; without the reset, every edit would add the whole grid again.
			txt80GGCCash.Text = Conversions.ToString(0);
			txt80GGCOther.Text = Conversions.ToString(0);
			txt80GGCTotal.Text = Conversions.ToString(0);
			txt80GGCeligibleamt.Text = Conversions.ToString(0);
			// NonEmptyRowCount minus one is the last row index. With an empty sheet it is -1 and
			// the loop does not run. A count above 32768 fails the checked short cast and throws
			// OverflowException.
			int num = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
			for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked((int)num2 + 1)))
			{
				// Column 3 is column 1 plus column 2 using late-bound object addition, not Val.
				// Its result therefore depends on the cells' value types, unlike the sums below.
				spr80GGC_Sheet1.Cells[(int)num2, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[(int)num2, 1].Value, spr80GGC_Sheet1.Cells[(int)num2, 2].Value);
				txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)num2, 1].Value)));
				txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)num2, 2].Value)));
				txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)num2, 3].Value)));
				// The eligible amount sums column 4 as entered; this handler never computes it.
				txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[(int)num2, 4].Value)));
			}
		}

		private void sprsch80LA_Change(object sender, ChangeEventArgs e)
		{
			// Cleared to an empty string rather than 0. Val of "" is 0, so the sum starts
			// correctly, but an empty grid leaves the box blank.
			txtsch80LATotal.Text = "";
			int num = checked((short)(sprsch80LA_Sheet1.NonEmptyRowCount - 1));
			for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked((int)num2 + 1)))
				txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsch80LA_Sheet1.Cells[(int)num2, 7].Value)));
		}

		private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
		{
			// The two results are opposite differences, and each is clamped at zero. For example,
			// net tax 1000 and refund 300 give TaxPay 700, while NetRefund is -300 and becomes 0.
			txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
			txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
			if (Conversion.Val(txtTaxPay115TD.Text) < 0)
				txtTaxPay115TD.Text = Conversions.ToString(0);
			if (Conversion.Val(txtNetRefund115TD.Text) < 0)
				txtNetRefund115TD.Text = Conversions.ToString(0);
		}

		private void txtBalance115AD_TextChanged(object sender, EventArgs e)
		{
			// Mirrors the balance into the fixed cell at row 74, column 4 of the LTCG sheet on
			// every keystroke.
			sprLTCG_Sheet1.Cells[74, 4].Value = Conversion.Val(txtBalance115AD.Text);
		}

		private void txtBalance112A_TextChanged(object sender, EventArgs e)
		{
			sprLTCG_Sheet1.Cells[40, 4].Value = Conversion.Val(txtBalance112A.Text);
		}

		private void sprBBS_Change(object sender, ChangeEventArgs e)
		{
			int num = checked((short)(sprBBS_Sheet1.NonEmptyRowCount - 1));
			for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked((int)num2 + 1)))
			{
				// Row chain: col3 = col1 - col2, col7 = col4 + col5 + col6, col9 = col7 + col8,
				// col11 = col9 - col10. The order matters because col9 reads the col7 just
				// written, and col11 reads that col9.
				sprBBS_Sheet1.Cells[(int)num2, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 2].Value));
				sprBBS_Sheet1.Cells[(int)num2, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 4].Value));
				sprBBS_Sheet1.Cells[(int)num2, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 7].Value));
				sprBBS_Sheet1.Cells[(int)num2, 11].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 9].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBBS_Sheet1.Cells[(int)num2, 10].Value));
			}
		}

		private void sprIASDetails_MouseDown(object sender, MouseEventArgs e)
		{
			// Records this grid as the shared active spread for code that reads
			// TPITRMod1.activeSpread.
			TPITRMod1.activeSpread = sprIASDetails;
		}

		private void sprOSPTI_Change(object sender, ChangeEventArgs e)
		{
			txtOS_SI_PassIncome.Text = "";
			int num = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1));
			for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked((int)num2 + 1)))
				txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[(int)num2, 1].Value)));
		}

		private void cbo115BA_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Either combo containing "115" clears the turnover and current-year section fields,
			// disables the group and enables the 115BA detail fields.
			if (cbo115BA.Text.Contains("115") | cboSectionCurrAY.Text.Contains("115"))
			{
				cboTurnOver.Text = "";
				grb115BA.Enabled = false;
				cboSection115CurrAY.Text = "";
				cboSectionCurrAY.Text = "";
				txtSection115CurrAYRecNo.Text = "";
				mskSection115CurrAYDate.Text = "";
				cboSection115BAnoAY.Enabled = true;
				txtReceiptNo115BA.Enabled = true;
				msk115BAFormFiledDate.Enabled = true;
				// cboSectionCurrAY was just cleared, so this test passes whenever cbo115BA is
				// empty. For example, "115" only in the current-year combo ends with the group
				// re-enabled.
				if (Operators.CompareString(cbo115BA.Text, "", false) == 0 & Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0)
				{
					grb115BA.Enabled = true;
					return;
				}
			}
			else
			{
				// Neither combo mentions "115", so the group is enabled and the 115BA detail
				// fields are locked.
				grb115BA.Enabled = true;
				cboSection115BAnoAY.Enabled = false;
				txtReceiptNo115BA.Enabled = false;
				msk115BAFormFiledDate.Enabled = false;
			}
		}

		private void chkOI_CheckedChanged(object sender, EventArgs e)
		{
			// Seven fixed column-4 cells of the OI sheet are copied into column 5 of SchBP whether
			// the box is checked or unchecked.
			sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[36, 4].Value));
			sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[52, 4].Value));
			sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[63, 4].Value));
			sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[71, 4].Value));
			sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[91, 4].Value));
			sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[64, 4].Value));
			sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[81, 4].Value));
		}

		private void sprBBS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBBS;
		}

		private void sprBBSDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBBSDetail;
		}

		private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
		{
			// The dividend total updates only when this box changes, not when txtDividend22e
			// changes.
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
		}
	}
}
