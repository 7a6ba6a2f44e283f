using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{
		private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
		{
			txtTotalAdvanceTax.Text = "";
			var loopTo = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
			for (var k = 0;
				k <= loopTo;
				k = checked(k + 1))
				txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[k, 4].Value)));
		}

		private void spr80GC_Paint(object sender, PaintEventArgs e)
		{
			spr80GC_Change(RuntimeHelpers.GetObjectValue(sender), new ChangeEventArgs(new SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex));
		}

		private void spr80GD_Paint(object sender, PaintEventArgs e)
		{
			spr80GD_Change(RuntimeHelpers.GetObjectValue(sender), new ChangeEventArgs(new SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex));
		}

		private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			int z_Amt = default;
			if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
			{
				switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text)
				{
					case "111A (STCG on shares where STT paid)":
						z_Amt = 15;
						break;
					case "115AD (STCG for FIIs on securities where STT not paid)":
						z_Amt = 30;
						break;
					case "112 proviso (LTCG on listed securities/ units without indexation)":
						z_Amt = 10;
						break;
					case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
						z_Amt = 10;
						break;
					case "115AC (LTCG for non-resident on bonds/GDR)":
						z_Amt = 10;
						break;
					case "115ACA (LTCG for an employee of specified company on GDR)":
						z_Amt = 10;
						break;
					case "115AD (LTCG for FIIs on securities)":
						z_Amt = 10;
						break;
					case "115E(b) - Income by way of long term capital gains":
						z_Amt = 10;
						break;
					case "112 (LTCG on others)":
						z_Amt = 20;
						break;
					case "115BBDA -Dividend income from domestic company":
						z_Amt = 10;
						break;
					case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
						z_Amt = 30;
						break;
					case "115AC(1)(c)-LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
						z_Amt = 10;
						break;
					case "115BBH-Income from transfer of Virtual digital asset":
						z_Amt = 30;
						break;
				}
				sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(z_Amt / 100.0);
			}
		}

		private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
		{
		}

		private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
		{
			txtSchdSITotal.Text = "";
			txtSIincTot.Text = "";
			txtSITAXTotal.Text = "";
			var loopTo = checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
			for (var k = 0;
				k <= loopTo;
				k = checked(k + 1))
			{
				txtSIincTot.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSIincTot.Text), sprIncChargebleIT3_Sheet1.Cells[k, 2].Value));
				txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[k, 3].Value));
				txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[k, 4].Value));
			}
		}

		private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
		{
			var loopTo = checked((short)(sprBfCfLosses_Sheet1.ColumnCount - 1));
			for (var colNo = 2;
				colNo <= loopTo;
				colNo = checked((short)unchecked(checked(colNo + 1))))
				if (colNo == 5)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, colNo].Value)))
						sprBfCfLosses_Sheet1.Cells[11, colNo].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[10, colNo].Value)));
					else
					{
						double LossesOfCrYear = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[4, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value));
						sprBfCfLosses_Sheet1.Cells[11, colNo].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[10, colNo].Value)) - LossesOfCrYear);
					}
				}
				else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, colNo].Value)))
					sprBfCfLosses_Sheet1.Cells[11, colNo].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[10, colNo].Value)));
				else
				{
					double LossesOfCrYear = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value));
					sprBfCfLosses_Sheet1.Cells[11, colNo].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, colNo].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, colNo].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[10, colNo].Value)) - LossesOfCrYear);
				}

			txtLossesOfCrYear.Text = Conversions.ToString(0);
			var loopTo1 = checked(sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1);
			for (var j = 2;
				j <= loopTo1;
				j = checked(j + 1))
				txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(txtLossesOfCrYear.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[10, j].Value)));
		}

		private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
		{
			txtSplRateTax.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSITAXTotal.Text) < 0.0, 0, Conversion.Val(txtSITAXTotal.Text))));
			txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSIincTot.Text));
		}

		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			txtRelief91.Text = txtTotIncDTANotAppl.Text;
		}

		private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
		{
			if (e.Column > 0)
				HPCalculation(checked((short)e.Column));
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
				sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
		}
	}
}
