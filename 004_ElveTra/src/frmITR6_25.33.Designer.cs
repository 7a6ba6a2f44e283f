using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		private void Cal_Capital115AD(short intRow)
		{
			if (unchecked(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[(int)intRow, 0].Value, "BE", false)))
			{
				sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value));
			}
			sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)
			}, null, null, null));
			sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value)));
			sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value))));
			sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value))))
			}, null, null, null));
			sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value)));
			sprCG115AD_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value)));
		}

		private void Cal_Capital112A(short intRow)
		{
			if (unchecked(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[(int)intRow, 0].Value, "BE", false)))
			{
				sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)));
			}
			sprCG112A_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 10].Value)));
			sprCG112A_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 11].Value))));
			sprCG112A_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 9].Value))));
			sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 12].Value)));
			sprCG112A_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 13].Value)));
		}

		private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
		{
			this.Cal_Capital115AD(checked((short)e.Row));
		}

		private void sprVDA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprVDA_Sheet1.RowCount++;
				}
			}
		}

		private void sprVDA_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalVDABP.Text = "";
			this.txtTotalVDACG.Text = "";
			int num = checked(this.sprVDA_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				this.sprVDA_Sheet1.Cells[num2, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[num2, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[num2, 3].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[num2, 5].Value)) < 0.0)
				{
					this.sprVDA_Sheet1.Cells[num2, 5].Value = 0;
				}
				string incomeHead = this.sprVDA_Sheet1.Cells[num2, 2].Text;
				if (unchecked(Operators.CompareString(incomeHead, "BI : Business Income", false) == 0))
				{
					this.txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[num2, 5].Value)));
				}
				else if (unchecked(Operators.CompareString(incomeHead, "CG : Capital Gain", false) == 0))
				{
					this.txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprVDA_Sheet1.Cells[num2, 5].Value)));
				}
				checked
				{
					num2++;
				}
			}
			this.txtVDACG.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
			this.txtCGC2.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
		}

		private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (unchecked(Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0))
			{
				this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
			}
			else if (unchecked(Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0))
			{
				this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
			}
			else
			{
				this.sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
				this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
			}
		}

		private void txtVDACG_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(this.txtCGIncome.Text) + Conversion.Val(this.txtVDACG.Text));
		}

		private void txtTotalCG_TextChanged(object sender, EventArgs e)
		{
			this.txtCGC3.Text = Conversions.ToString(Conversion.Val(this.txtTotalCG.Text) + Conversion.Val(this.txtCGC2.Text));
		}

		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprVDA;
		}

		private void sprVDA_MouseEnter(object sender, EventArgs e)
		{
			TPITRMod1.activeSpread = this.sprVDA;
		}

		private void sprSchIFPartenerDetail_MouseEnter(object sender, EventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchIFPartenerDetail;
		}

		private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
		{
			this.txtTaxesPaid.Text = "";
			this.txtTotalAmountDeposited.Text = "";
			int num = checked((int)(short)(this.sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1));
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				this.txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTPSAPaymentDetails_Sheet1.Cells[num2, 4].Value)));
				this.txtTotalAmountDeposited.Text = Conversions.ToString(Conversion.Val(this.txtTotalAmountDeposited.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTPSAPaymentDetails_Sheet1.Cells[num2, 4].Value)));
				unchecked
				{
					num2++;
				}
			}
			this.txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdditionalTax.Text) - Conversion.Val(this.txtTaxesPaid.Text));
		}

		private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
		{
			this.txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
			this.txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text) * 0.12));
			this.txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(this.txtSurcharge12Perc.Text) + Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
			this.txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(this.txtSurcharge12Perc.Text) + Conversion.Val(this.txtHealthEducationCess.Text));
			this.txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdditionalTax.Text) - Conversion.Val(this.txtTaxesPaid.Text));
		}

		private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet = this.sprTPSAPaymentDetails_Sheet1;
				checked
				{
					sprTPSAPaymentDetails_Sheet.RowCount++;
				}
			}
		}

		private void sprSchIFPartenerDetail_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalAmtOfShare.Text = "";
			this.txtCapitalBalance.Text = "";
			int num = checked((int)(short)(this.sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1));
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				this.txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(this.txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchIFPartenerDetail_Sheet1.Cells[num2, 5].Value)));
				this.txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(this.txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSchIFPartenerDetail_Sheet1.Cells[num2, 6].Value)));
				unchecked
				{
					num2++;
				}
			}
		}

		private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet = this.sprSchIFPartenerDetail_Sheet1;
				checked
				{
					sprSchIFPartenerDetail_Sheet.RowCount++;
				}
			}
		}

		private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchIFPartenerDetail;
		}

		private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTPSAPaymentDetails;
		}

		private void sprDeduct9_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalAmtNotTaxUsDTAALtcg.Text = "";
			this.txtTotalAmtTaxUsDTAALtcg.Text = "";
			this.TextBox54.Text = "";
			int num = checked((int)(short)(this.sprDeduct9_Sheet1.NonEmptyRowCount - 1));
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				this.TextBox54.Text = Conversions.ToString(Conversion.Val(this.TextBox54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduct9_Sheet1.Cells[num2, 0].Value)));
				if (unchecked(Operators.CompareString(this.sprDeduct9_Sheet1.Cells[num2, 6].Text, "No", false) == 0))
				{
					this.txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(this.txtTotalAmtTaxUsDTAALtcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduct9_Sheet1.Cells[num2, 0].Value)));
				}
				else
				{
					this.txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(this.txtTotalAmtNotTaxUsDTAALtcg.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduct9_Sheet1.Cells[num2, 0].Value)));
				}
				unchecked
				{
					num2++;
				}
			}
			this.sprLTCG_Sheet1.Cells[121, 4].Value = Conversion.Val(this.txtTotalAmtNotTaxUsDTAALtcg.Text);
		}

		private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprDeduct9;
		}

		private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (!this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				return;
			}
			text = this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
			this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			this.sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}

		private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSTCG4;
		}

		private void sprDeduct9_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (!this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				return;
			}
			text = this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
			this.sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			this.sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}

		private void cbo115BA_TextChanged(object sender, EventArgs e)
		{
		}

		private void txtOS562xii_TextChanged(object sender, EventArgs e)
		{
			this.sprOS2_Change(null, null);
		}

		private void sprSch80IAC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSch80IAC;
		}

		private void sprSch80IAC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sprSch80IAC_Sheet = this.sprSch80IAC_Sheet1;
				checked
				{
					sprSch80IAC_Sheet.RowCount++;
				}
			}
		}

		private void sprSch80LA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprsch80LA;
		}

		private void sprsch80LA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sprsch80LA_Sheet = this.sprsch80LA_Sheet1;
				checked
				{
					sprsch80LA_Sheet.RowCount++;
				}
			}
		}

		private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80GGC;
		}

		private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView spr80GGC_Sheet = this.spr80GGC_Sheet1;
				checked
				{
					spr80GGC_Sheet.RowCount++;
				}
			}
		}

		private void spr80GGA_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.spr80GGA);
		}

		private void spr80GGA_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.spr80GGA);
		}

		private void sprsch80LA_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprsch80LA);
		}

		private void sprsch80LA_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprsch80LA);
		}

		private void sprSch80IAC_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprSch80IAC);
		}

		private void sprSch80IAC_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprSch80IAC);
		}

		private void spr80GGC_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.spr80GGC);
		}

		private void Panel1_Paint(object sender, PaintEventArgs e)
		{
		}

		private void TabPage7_Click(object sender, EventArgs e)
		{
		}

		private void sprHPInterest_Change(object sender, ChangeEventArgs e)
		{
			this.txttotHPInt.Text = "";
			int num = checked((int)(short)(this.sprHPInterest_Sheet1.NonEmptyRowCount - 1));
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
					break;
				}
				this.txttotHPInt.Text = Conversions.ToString(Conversion.Val(this.txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHPInterest_Sheet1.Cells[num2, 7].Value)));
				unchecked
				{
					num2++;
				}
			}
		}

		private void sprHPInterest_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sprHPInterest_Sheet = this.sprHPInterest_Sheet1;
				checked
				{
					sprHPInterest_Sheet.RowCount++;
				}
			}
		}

		private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			this.sprCurrYearSetoff_Change(null, null);
		}

		private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprHPInterest;
		}

		private void spr80GGC_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.spr80GGC);
		}
	}
}
