using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		#region Events
		private void txtOtherExemptIncome_TextChanged(Object sender, EventArgs e)
		{
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtGrossAgri.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtExemptDTAA.Text));
		}
		private void sprIncChargebleIT3_Change(Object sender, ChangeEventArgs e)
		{
			txtSchdSITotal.Text = "";
			txtSITotInc.Text = "";
			txtSITAXTotal.Text = "";
			for (int I = 0; I <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; I++)
			{
				txtSITotInc.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITotInc.Text), sprIncChargebleIT3_Sheet1.Cells[I, 2].Value));
				txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[I, 3].Value));
				txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[I, 4].Value));
			}
			txtSchdSITotal_TextChanged(null, null);
		}
		private void txtSchdSITotal_TextChanged(Object sender, EventArgs e)
		{
			txtSplIncome.Text = txtSITotInc.Text;
			txtSplRateTax.Text = txtSITAXTotal.Text;
		}
		private void sprAdvanceTax_Change(Object sender, ChangeEventArgs e)
		{
			txtTotalAdvanceTax.Text = "";
			for (int I = 0; I <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; I++)
			{
				txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
			}
			if (blnAutoCalculate == true)
			{
				txtAdvTaxPaid.Text = Conversions.ToString(0);
				txtSATaxPaid.Text = Conversions.ToString(0);
				for (int I = 0; I <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; I++)
				{
					if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[I, 0].Text, "Advance Tax", false) == 0)
					{
						txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
					}
					else
					{
						txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
					}
				}
			}
		}
		private void sprTCS_Change(Object sender, ChangeEventArgs e)
		{
			txtTotalTCS.Text = "";
			for (int row = 0; row <= sprTCS_Sheet1.NonEmptyRowCount - 1; row++)
			{
				txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[row, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[row, 8].Value));
				if (Operators.CompareString(sprTCS_Sheet1.Cells[row, 0].Text, "1 - Self", false) == 0)
				{
					sprTCS_Sheet1.Cells[row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[row, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[row, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[row, 8].Value);
				}
				if (Operators.CompareString(sprTCS_Sheet1.Cells[row, 0].Text, "2 - Spouse or Other Person", false) == 0)
				{
					sprTCS_Sheet1.Cells[row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[row, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[row, 7].Value);
				}
				if (Conversion.Val(sprTCS_Sheet1.Cells[row, 10].Value) < 0)
				{
					sprTCS_Sheet1.Cells[row, 10].Value = 0;
				}
			}
		}
		private void txtTotalTCS_TextChanged(Object sender, EventArgs e)
		{
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}
		private void txtTotalTDS16_TextChanged(Object sender, EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}
		private void sprITR2SchdTR_Change(Object sender, ChangeEventArgs e)
		{
			txtTotTaxOnFSI.Text = Conversions.ToString(0);
			txtTxReliefUS90A.Text = Conversions.ToString(0);
			txtTotIncDTAAppl.Text = Conversions.ToString(0);
			txtTotIncDTANotAppl.Text = Conversions.ToString(0);
			for (int row = 0; row <= sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; row++)
			{
				txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[row, 3].Value));
				txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90A", false) == 0)
				{
					txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				}
				else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "91", false) == 0)
				{
					txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				}
			}
		}
		private void txtTotIncDTAAppl_TextChanged(Object sender, EventArgs e)
		{
			txtRelief90.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotIncDTAAppl.Text) < 0, 0, Conversion.Val(txtTotIncDTAAppl.Text)));
		}
		private void txtTotIncDTANotAppl_TextChanged(Object sender, EventArgs e)
		{
			txtRelief91.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotIncDTANotAppl.Text) < 0, 0, Conversion.Val(txtTotIncDTANotAppl.Text)));
		}
		private void sprGoodsTraded_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprGoodsTraded_Sheet1.RowCount += 1;
			}
		}
		private void sprRawmaterial_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprRawmaterial_Sheet1.RowCount += 1;
			}
		}
		private void sprFinishedProduct_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprFinishedProduct_Sheet1.RowCount += 1;
			}
		}
		private void sprSalary_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSalary_Sheet1.RowCount += 1;
			}
		}
		private void sprSalary_ButtonClicked(Object sender, EditorNotifyEventArgs e)
		{
			switch (e.Column)
			{
				case 3:
					grbSal171.Visible = true;
					grbSal171.Location = new Point(3, 344);
					grbSal171.Size = new Size(724, 181);
					grbSal171.BringToFront();
					break;
				case 5:
					grbSal172.Visible = true;
					grbSal172.Location = new Point(3, 344);
					grbSal172.Size = new Size(724, 181);
					grbSal172.BringToFront();
					break;
				case 7:
					grbSal173.Visible = true;
					grbSal173.Location = new Point(3, 344);
					grbSal173.Size = new Size(724, 181);
					grbSal173.BringToFront();
					break;
				case 9:
					TabPage4.Controls.Add(grbITRDetails);
					grbITRDetails.BringToFront();
					grbITRDetails.Visible = true;
					ITRDetailsTag = "Sal_89A";
					ITRDetailsSheet();
					break;
			}
		}
		private void sprOtherAllowanceDetails_Change(Object sender, ChangeEventArgs e)
		{
			txtTotalOtherAllowance.Text = "";
			for (short i = 0; i <= sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value));
			}
		}
		private void sprSalary_Change(Object sender, ChangeEventArgs e)
		{
			txtTotalGrossSalary.Text = Conversions.ToString(0);
			for (int i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
			{
				sprSalary_Sheet1.Cells[i, 12].Value = Conversion.Val(sprSalary_Sheet1.Cells[i, 2].Value) + Conversion.Val(sprSalary_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprSalary_Sheet1.Cells[i, 6].Value) + Conversion.Val(sprSalary_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprSalary_Sheet1.Cells[i, 10].Value) + Conversion.Val(sprSalary_Sheet1.Cells[i, 11].Value);
				txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(sprSalary_Sheet1.Cells[i, 12].Value));
			}
		}
		private void sprsal171_Change(Object sender, ChangeEventArgs e)
		{
			short j;
			for (j = 0; j <= sprSalary_Sheet1.NonEmptyRowCount - 1; j++)
			{
				sprSalary_Sheet1.Cells[j, 2].Value = 0;
			}
			for (j = 0; j <= sprsal171_Sheet1.NonEmptyRowCount - 1; j++)
			{
				var k = (short)(Math.Round(Conversion.Val(sprsal171_Sheet1.Cells[j, 0].Value) - 1d));
				if (k >= 0)
				{
					sprSalary_Sheet1.Cells[k, 2].Value = Conversion.Val(sprSalary_Sheet1.Cells[k, 2].Value) + Conversion.Val(sprsal171_Sheet1.Cells[j, 2].Value);
				}
			}
			sprSalary_Change(null, null);
		}
		private void sprsal172_Change(Object sender, ChangeEventArgs e)
		{
			short j;
			for (j = 0; j <= sprSalary_Sheet1.NonEmptyRowCount - 1; j++)
			{
				sprSalary_Sheet1.Cells[j, 4].Value = 0;
			}
			for (j = 0; j <= sprSal172_Sheet1.NonEmptyRowCount - 1; j++)
			{
				short k;
				if (Conversion.Val(sprSal172_Sheet1.Cells[j, 0].Value) == 0d | Conversion.Val(sprSal172_Sheet1.Cells[j, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
				{
					k = 0;
				}
				else
				{
					k = (short)(Math.Round(Conversion.Val(sprSal172_Sheet1.Cells[j, 0].Value) - 1d));
				}
				sprSalary_Sheet1.Cells[k, 4].Value = Conversion.Val(sprSalary_Sheet1.Cells[k, 4].Value) + Conversion.Val(sprSal172_Sheet1.Cells[j, 2].Value);
			}
			sprSalary_Change(null, null);
		}
		private void sprsal173_Change(Object sender, ChangeEventArgs e)
		{
			short j;
			for (j = 0; j <= sprSalary_Sheet1.NonEmptyRowCount - 1; j++)
			{
				sprSalary_Sheet1.Cells[j, 6].Value = 0;
			}
			for (j = 0; j <= sprSal173_Sheet1.NonEmptyRowCount - 1; j++)
			{
				short k;
				if (Conversion.Val(sprSal173_Sheet1.Cells[j, 0].Value) == 0d | Conversion.Val(sprSal173_Sheet1.Cells[j, 0].Value) > sprSalary_Sheet1.NonEmptyRowCount)
				{
					k = 0;
				}
				else
				{
					k = (short)(Math.Round(Conversion.Val(sprSal173_Sheet1.Cells[j, 0].Value) - 1d));
				}
				sprSalary_Sheet1.Cells[k, 6].Value = Conversion.Val(sprSalary_Sheet1.Cells[k, 6].Value) + Conversion.Val(sprSal173_Sheet1.Cells[j, 2].Value);
			}
			sprSalary_Change(null, null);
		}
		private void btnSal171_Click(Object sender, EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal171_Change(null, null);
		}
		private void btnSal172_Click(Object sender, EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal172_Change(null, null);
		}
		private void btnSal173_Click(Object sender, EventArgs e)
		{
			grbSal171.Visible = false;
			grbSal172.Visible = false;
			grbSal173.Visible = false;
			sprsal173_Change(null, null);
		}
		private void txtNetSalary_TextChanged(Object sender, EventArgs e)
		{
			txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
		}
		private void txtTotalGrossSalary_TextChanged(Object sender, EventArgs e)
		{
			txtNetSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text));
		}
		private void txtSal16ia_TextChanged(Object sender, EventArgs e)
		{
			txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
		}
		private void spr80GA_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80GA_Sheet1.RowCount += 1;
			}
		}
		private void spr80GB_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80GB_Sheet1.RowCount += 1;
			}
		}
		private void spr80GC_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80GC_Sheet1.RowCount += 1;
			}
		}
		private void spr80GD_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				spr80GD_Sheet1.RowCount += 1;
			}
		}
		private void sprAdvanceTax_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprAdvanceTax_Sheet1.RowCount += 1;
			}
		}
		private void sprTDS16_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTDS16_Sheet1.RowCount += 1;
			}
		}
		private void sprTDS16A_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTDS16A_Sheet1.RowCount += 1;
			}
		}
		private void sprTCS_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprTCS_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2CoOwnerProp_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2CoOwnerProp_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2SchdTR_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchdTR_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2SchFAB_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAB_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2SchFAC_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAC_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2SchFAD_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAD_Sheet1.RowCount += 1;
			}
		}
		private void sprITR2SchFAE_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAE_Sheet1.RowCount += 1;
			}
		}
		
		private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (e.Column == 10)
			{
				string temp = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
				if (temp.Contains("-"))
				{
					sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(temp, "-")[1]);
				}
				else
				{
					sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
				}
				SendKeys.Send("{Tab}");
			}
		}
		private void sprITR2SchFAF_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2SchFAF_Sheet1.RowCount += 1;
			}
		}
		private void sprSchITR2FAA_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchITR2FAA_Sheet1.RowCount += 1;
			}
		}
		private void sprSch10AA_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSch10AA_Sheet1.RowCount += 1;
			}
		}
		private void sprSchUD_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSchUD_Sheet1.RowCount += 1;
			}
		}
		#endregion
	}
}
