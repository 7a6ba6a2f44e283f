namespace ElveTra
{
	using Microsoft.VisualBasic;
	using Microsoft.VisualBasic.CompilerServices;
	using System;
	using System.CodeDom.Compiler;
	using System.Drawing;
	using System.Windows.Forms;
	using FarPoint.Win.Spread;
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		private void sprVDA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprVDA_Sheet1.RowCount += 1;
			}
		}

		private void sprVDA_Change(object sender, ChangeEventArgs e)
		{
			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";
			int I;

			checked
			{
				var loopTo = sprVDA_Sheet1.NonEmptyRowCount - 1;
				for (I = 0; I <= loopTo; I++)
				{
					sprVDA_Sheet1.Cells[I, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[I, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[I, 3].Value);
					if (Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value) < 0.0)
						sprVDA_Sheet1.Cells[I, 5].Value = 0;
					if (Operators.CompareString(sprVDA_Sheet1.Cells[I, 2].Text, "BI:Business Income", false) == 0)
					{
						txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value));
					}
					else if (Operators.CompareString(sprVDA_Sheet1.Cells[I, 2].Text, "CG:Capital Gain", false) == 0)
					{
						txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value));
					}
				}
			}

			if (Conversion.Val(txtTotalVDABP.Text) > 0.0)
				sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(txtTotalVDABP.Text);
			sprSchBP_Change(null, null);
		}

		private void txtCGC2_TextChanged(object sender, EventArgs e)
		{
			txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			txtBTI4d.Text = Conversions.ToString(Conversion.Val(txtCGC2.Text));
		}


		private void txtTotalCG_TextChanged(object sender, EventArgs e)
		{
			txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
		}

		private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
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

		private void txtBTI4d_TextChanged(object sender, EventArgs e)
		{
			txtBTI4e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI4d.Text));
		}

		private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTPSAPaymentDetails;
		}

		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprVDA;
		}

		private void sprOSPTI_Change(object sender, ChangeEventArgs e)
		{
			txtOS_SI_PassIncome.Text = Conversions.ToString(0);
			short I;
			checked
			{
				var loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
				for (I = 0; I <= loopTo; I++)
				{
					txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[I, 1].Value));
				}
			}
		}

		private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				var argobjSheetView1 = this.spr80GGC_Sheet1;
				SheetView obj = argobjSheetView1;
				obj.RowCount = checked(obj.RowCount + 1);
			}
		}

		private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGC;
		}



		private void spr80GGC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GGC);
		}

		private void spr80GGC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GGC);
		}

		private void sprCGDeduction54_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54);
		}

		private void sprCGDeduction54_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54);
		}

		private void sprCGDeduction54B_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54B);
		}

		private void sprCGDeduction54B_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54B);
		}

		private void sprCGDeduction54D_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54D);
		}

		private void sprCGDeduction54D_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54D);
		}

		private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54EC);
		}

		private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54EC);
		}

		private void sprCGDeduction54F_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54F);
		}

		private void sprCGDeduction54F_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54F);
		}

		private void sprCGDeduction54GA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54GA);
		}

		private void sprCGDeduction54GA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54GA);
		}

		private void sprCGDeduction54G_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction54G);
		}

		private void sprCGDeduction54G_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction54G);
		}

		private void sprCGDeduction115F_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprCGDeduction115F);
		}

		private void sprCGDeduction115F_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprCGDeduction115F);
		}

		private void spr80GGC_Change(object sender, ChangeEventArgs e)
		{
			txt80GGCCash.Text = Conversions.ToString(0);
			txt80GGCOther.Text = Conversions.ToString(0);
			txt80GGCTotal.Text = Conversions.ToString(0);
			txt80GGCeligibleamt.Text = Conversions.ToString(0);
			short I;
			checked
			{
				var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
				for (I = 0; I <= loopTo; I++)
				{
					spr80GGC_Sheet1.Cells[I, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[I, 1].Value, spr80GGC_Sheet1.Cells[I, 2].Value);
					txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[I, 1].Value));
					txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[I, 2].Value));
					txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[I, 3].Value));
					txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[I, 4].Value));
				}
			}
		}

		private void piclocknewregime_Click(object sender, EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
			{
				this.cboNewTaxRegime.Enabled = true;
				this.cboOutNewTax.Enabled = true;
				this.PnlTaxRegime.Enabled = true;
			}

		}

		private void spr80DD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80DD);
		}

		private void spr80DD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80DD);
		}

		private void spr80U_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80U);
		}

		private void spr80U_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80U);
		}

		private void spr80DD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80DD;
		}

		private void spr80U_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80U;
		}
	}
}
