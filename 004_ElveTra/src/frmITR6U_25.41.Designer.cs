using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		private void Cal_Capital115AD(short intRow)
		{
			if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
			{
				sprCG115AD_Sheet1.Cells[intRow, 6].Value = Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
			}
			FarPoint.Win.Spread.Cell with_2 = sprCG115AD_Sheet1.Cells[intRow, 6];
			object[] Args = new object[] { sprCG115AD_Sheet1.Cells[intRow, 6].Value };
			bool[] CopyBack = new bool[] { true };
			object ObjectValue = NewLateBinding.LateGet(null, typeof(Math), "Round", Args, null, null, CopyBack);
			if (CopyBack[0])
			{
				sprCG115AD_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(Args[0]);
			}
			with_2.Value = RuntimeHelpers.GetObjectValue(ObjectValue);
			sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
			sprCG115AD_Sheet1.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value)));
			sprCG115AD_Sheet1.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value))) }, null, null, null));
			sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
			sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
		}
		private void Cal_Capital112A(short intRow)
		{
			if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
			{
				sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value));
			}
			sprCG112A_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
			sprCG112A_Sheet1.Cells[intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value)));
			sprCG112A_Sheet1.Cells[intRow, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value)));
			sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
			sprCG112A_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
		}

		private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			Cal_Capital115AD((short)e.Row);
		}
		private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprVDA_Sheet1.RowCount++;
			}
		}
		private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int intRow = 0;
			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";
			for (intRow = 0; intRow <= sprVDA_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				sprVDA_Sheet1.Cells[intRow, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[intRow, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[intRow, 3].Value);
				if (Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value) < 0)
				{
					sprVDA_Sheet1.Cells[intRow, 5].Value = 0;
				}
				if (Operators.CompareString(sprVDA_Sheet1.Cells[intRow, 2].Text, "BI : Business Income", false) == 0)
				{
					txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value));
				}
				else if (Operators.CompareString(sprVDA_Sheet1.Cells[intRow, 2].Text, "CG : Capital Gain", false) == 0)
				{
					txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value));
				}
			}
			txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
			txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
		}
		private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
			}
			else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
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
		private void txtVDACG_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtVDACG.Text));
		}
		private void txtTotalCG_TextChanged(object sender, System.EventArgs e)
		{
			txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
		}
		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprVDA;
		}
		private void sprVDA_MouseEnter(object sender, System.EventArgs e)
		{
			TPITRMod1.activeSpread = sprVDA;
		}
		private void sprSchIFPartenerDetail_MouseEnter(object sender, System.EventArgs e)
		{
			TPITRMod1.activeSpread = sprSchIFPartenerDetail;
		}
		private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTaxesPaid.Text = "";
			txtTotalAmountDeposited.Text = "";
			for (short intRow = 0; intRow <= sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[intRow, 4].Value));
				txtTotalAmountDeposited.Text = Conversions.ToString(Conversion.Val(txtTotalAmountDeposited.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[intRow, 4].Value));
			}
			txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
		}

		private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, System.EventArgs e)
		{
			txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
			txtSurcharge12Perc.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12));
			txtHealthEducationCess.Text = Conversions.ToString(System.Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
			txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
			txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));

		}

		private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTPSAPaymentDetails_Sheet1.RowCount++;
			}
		}
		private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
            txtTotalAmtOfShare.Text = "";
			txtCapitalBalance.Text = "";
			for (short intRow = 0; intRow <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[intRow, 5].Value));
				txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[intRow, 6].Value));
			}
		}

		private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSchIFPartenerDetail_Sheet1.RowCount++;
			}
		}
		private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchIFPartenerDetail;
		}
		private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTPSAPaymentDetails;
		}
		private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalAmtNotTaxUsDTAALtcg.Text = "";
			txtTotalAmtTaxUsDTAALtcg.Text = "";
			TextBox54.Text = "";
			for (short intRow = 0; intRow <= sprDeduct9_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				TextBox54.Text = Conversions.ToString(Conversion.Val(TextBox54.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[intRow, 0].Value));
				if (Operators.CompareString(sprDeduct9_Sheet1.Cells[intRow, 6].Text, "No", false) == 0)
				{
					txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[intRow, 0].Value));
				}
				else
				{
					txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[intRow, 0].Value));
				}
			}
			sprLTCG_Sheet1.Cells[121, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
		}
		private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduct9;
		}
		private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strTmp = "";
			if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				strTmp = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
				sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim((Strings.Split(strTmp, "-", -1, Constants.vbBinaryCompare))[0]);
				sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim((Strings.Split(strTmp, "-", -1, Constants.vbBinaryCompare))[1]);
			}
		}
		private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSTCG4;
		}
		private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strTmp = "";
			if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				strTmp = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
				sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim((Strings.Split(strTmp, "-", -1, Constants.vbBinaryCompare))[0]);
				sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim((Strings.Split(strTmp, "-", -1, Constants.vbBinaryCompare))[1]);
			}
		}
		private void cbo115BA_TextChanged(object sender, System.EventArgs e)
		{
		}

		private void txtOS562xii_TextChanged(object sender, System.EventArgs e)
		{
			sprOS2_Change(null, null);
		}
		private void sprSch80IAC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSch80IAC;
		}
		private void sprSch80IAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSch80IAC_Sheet1.RowCount++;
			}
		}
		private void sprSch80LA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprsch80LA;
		}
		private void sprsch80LA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprsch80LA_Sheet1.RowCount++;
			}
		}
		private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGC;
		}
		private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80GGC_Sheet1.RowCount++;
			}
		}
		private void spr80GGA_Enter(object sender, System.EventArgs e)
		{
			MaximiseSpread(spr80GGA);
		}
		private void spr80GGA_Leave(object sender, System.EventArgs e)
		{
			MinimisedSprad(spr80GGA);
		}
		private void sprsch80LA_Enter(object sender, System.EventArgs e)
		{
			MaximiseSpread(sprsch80LA);
		}
		private void sprsch80LA_Leave(object sender, System.EventArgs e)
		{
			MinimisedSprad(sprsch80LA);
		}
		private void sprSch80IAC_Enter(object sender, System.EventArgs e)
		{
			MaximiseSpread(sprSch80IAC);
		}
		private void sprSch80IAC_Leave(object sender, System.EventArgs e)
		{
			MinimisedSprad(sprSch80IAC);
		}
		private void spr80GGC_Enter(object sender, System.EventArgs e)
		{
			MaximiseSpread(spr80GGC);
		}
		private void Panel1_Paint(object sender, PaintEventArgs e)
		{
		}
		private void TabPage7_Click(object sender, System.EventArgs e)
		{
		}

		private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
            txttotHPInt.Text = "";
			for (short intRow = 0; intRow <= sprHPInterest_Sheet1.NonEmptyRowCount - 1; intRow++)
			{
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[intRow, 7].Value));
			}
		}

		private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprHPInterest_Sheet1.RowCount++;
			}
		}
		private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			sprCurrYearSetoff_Change(null, null);
		}
		private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHPInterest;
		}
		private void spr80GGC_Leave(object sender, System.EventArgs e)
		{
			MinimisedSprad(spr80GGC);
		}
	}
}
