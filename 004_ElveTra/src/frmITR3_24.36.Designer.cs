using System;
using System.Drawing;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR3_24 : global::System.Windows.Forms.Form
	{
		private void sprVDA_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprVDA_Sheet1.RowCount++;
			}
		}

		private void sprVDA_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";
			int num = sprVDA_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= num; i++)
			{
				sprVDA_Sheet1.Cells[i, 5].Value = global::Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - global::Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
				if (global::Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0.0)
				{
					sprVDA_Sheet1.Cells[i, 5].Value = 0;
				}
				if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
				{
					txtTotalVDABP.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtTotalVDABP.Text) + global::Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
				}
				else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
				{
					txtTotalVDACG.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text) + global::Microsoft.VisualBasic.Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
				}
			}
			if (global::Microsoft.VisualBasic.Conversion.Val(txtTotalVDABP.Text) > 0.0)
			{
				sprSchBP_Sheet1.Cells[10, 5].Value = global::Microsoft.VisualBasic.Conversion.Val(txtTotalVDABP.Text);
			}
			sprSchBP_Change(null, null);
		}

		private void txtCGC2_TextChanged(object sender, global::System.EventArgs e)
		{
			txtCGC2.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtTotalVDACG.Text));
			txtBTI4d.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtCGC2.Text));
		}

		private void txtTotalCG_TextChanged(object sender, global::System.EventArgs e)
		{
			txtCGC3.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtTotalCG.Text) + global::Microsoft.VisualBasic.Conversion.Val(txtCGC2.Text));
		}

		private void sprTCS_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2 - Spouse or Other Person", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
			}
			else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1 - Self", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
			}
			else
			{
				sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
			}
		}

		private void txtBTI4d_TextChanged(object sender, global::System.EventArgs e)
		{
			txtBTI4e.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtCGIncome.Text) + global::Microsoft.VisualBasic.Conversion.Val(txtBTI4d.Text));
		}

		private void sprTPSAPaymentDetails_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTPSAPaymentDetails;
		}

		private void spr80GGA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprVDA_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprVDA;
		}

		private void sprOSPTI_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOS_SI_PassIncome.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			checked
			{
				short num = (short)unchecked((int)Math.Round((double)sprOSPTI_Sheet1.NonEmptyRowCount - 1.0));
				for (short num2 = 0; num2 <= num; num2 = (short)unchecked((int)Math.Round((double)num2 + 1.0)))
				{
					txtOS_SI_PassIncome.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtOS_SI_PassIncome.Text) + global::Microsoft.VisualBasic.Conversion.Val(sprOSPTI_Sheet1.Cells[num2, 1].Value));
				}
			}
		}

		private void spr80GGC_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView sheetView = spr80GGC_Sheet1;
				checked
				{
					sheetView.RowCount++;
				}
			}
		}

		private void spr80GGC_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGC;
		}

		private void spr80GGC_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(spr80GGC);
		}

		private void spr80GGC_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(spr80GGC);
		}

		private void sprCGDeduction54_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54);
		}

		private void sprCGDeduction54_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54);
		}

		private void sprCGDeduction54B_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54B);
		}

		private void sprCGDeduction54B_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54B);
		}

		private void sprCGDeduction54D_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54D);
		}

		private void sprCGDeduction54D_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54D);
		}

		private void sprCGDeduction54EC_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54EC);
		}

		private void sprCGDeduction54EC_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54EC);
		}

		private void sprCGDeduction54F_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54F);
		}

		private void sprCGDeduction54F_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54F);
		}

		private void sprCGDeduction54GA_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54GA);
		}

		private void sprCGDeduction54GA_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54GA);
		}

		private void sprCGDeduction54G_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54G);
		}

		private void sprCGDeduction54G_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54G);
		}

		private void sprCGDeduction115F_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(sprCGDeduction115F);
		}

		private void sprCGDeduction115F_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(sprCGDeduction115F);
		}

		private void spr80GGC_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGCCash.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			txt80GGCOther.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			txt80GGCTotal.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			txt80GGCeligibleamt.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
			checked
			{
				short num = (short)unchecked((int)Math.Round((double)spr80GGC_Sheet1.NonEmptyRowCount - 1.0));
				for (short num2 = 0; num2 <= num; num2 = (short)unchecked((int)Math.Round((double)num2 + 1.0)))
				{
					spr80GGC_Sheet1.Cells[num2, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[num2, 1].Value, spr80GGC_Sheet1.Cells[num2, 2].Value);
					txt80GGCCash.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txt80GGCCash.Text) + global::Microsoft.VisualBasic.Conversion.Val(spr80GGC_Sheet1.Cells[num2, 1].Value));
					txt80GGCOther.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txt80GGCOther.Text) + global::Microsoft.VisualBasic.Conversion.Val(spr80GGC_Sheet1.Cells[num2, 2].Value));
					txt80GGCTotal.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txt80GGCTotal.Text) + global::Microsoft.VisualBasic.Conversion.Val(spr80GGC_Sheet1.Cells[num2, 3].Value));
					txt80GGCeligibleamt.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txt80GGCeligibleamt.Text) + global::Microsoft.VisualBasic.Conversion.Val(spr80GGC_Sheet1.Cells[num2, 4].Value));
				}
			}
		}

		private void piclocknewregime_Click(object sender, global::System.EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == global::System.Windows.Forms.DialogResult.Yes)
			{
				cboNewTaxRegime.Enabled = true;
				cboOutNewTax.Enabled = true;
			}
		}

		private void spr80DD_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(spr80DD);
		}

		private void spr80DD_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(spr80DD);
		}

		private void spr80U_Enter(object sender, global::System.EventArgs e)
		{
			MaximiseSpread(spr80U);
		}

		private void spr80U_Leave(object sender, global::System.EventArgs e)
		{
			MinimisedSprad(spr80U);
		}

		private void spr80DD_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DD;
		}

		private void spr80U_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80U;
		}
	}
}
