using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR2_25 : Form
{
	private void spr80DD_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80DD;
	}

	private void sprOSSI_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprOSSI);
	}

	private void sprOSSI_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprOSSI);
	}

	private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprOSSI;
	}

	private void sprOSPTISI_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprOSPTISI);
	}

	private void sprOSPTISI_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprOSPTISI);
	}

	private void sprOSPTISI_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprOSPTISI;
	}

	private void spr80GGC_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(spr80GGC);
	}

	private void spr80GGC_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(spr80GGC);
	}

	private void piclocknewregime_Click(object sender, EventArgs e)
	{
		if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select manually?") == DialogResult.Yes)
		{
			cboNewTaxRegime.Enabled = true;
			cboOutNewTax.Enabled = true;
		}
	}

	private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80U_Sheet1.RowCount++;
		}
	}

	private void Label280_Click(object sender, EventArgs e)
	{
	}

	private void sprDeduct7_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprDeduct7_Sheet1.RowCount++;
		}
	}

	private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txttotHPInt.Text = "";
		int num = checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(sprHPInterest_Sheet1.Cells[num2, 7].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		double num = 0.0;
		if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0.0)
		{
			num = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1);
		}
		sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - num;
		if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0.0)
		{
			sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
		}
		if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", TextCompare: false) == 0)
		{
			sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5));
		}
		else
		{
			sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4));
		}
		sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
	}

	private double GetMinimum(double a, double b, double c)
	{
		double result = a;
		if (b < result)
		{
			result = b;
		}
		if (c < result)
		{
			result = c;
		}
		return result;
	}

	private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprInt80EEB_Sheet1.RowCount++;
		}
	}

	private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprInt80EEA_Sheet1.RowCount++;
		}
	}

	private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprInt80EE_Sheet1.RowCount++;
		}
	}

	private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprInt80E_Sheet1.RowCount++;
		}
	}

	private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprInt80E;
	}

	private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprInt80EE;
	}

	private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprInt80EEA;
	}

	private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprInt80EEB;
	}

	private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTot80E.Text = "";
		int num = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[num2, 6].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTot80EE.Text = "";
		int num = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[num2, 6].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80CDetails_Sheet1.RowCount++;
		}
	}

	private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTot80C.Text = "";
		int num = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[num2, 0].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80CDetails;
	}

	private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTot80EEA.Text = "";
		int num = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[num2, 6].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTot80EEB.Text = "";
		int num = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(sprInt80EEB_Sheet1.Cells[num2, 6].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80DHealthIns1a_Sheet1.RowCount++;
		}
	}

	private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80DHealthIns1b_Sheet1.RowCount++;
		}
	}

	private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80DHealthIns2a_Sheet1.RowCount++;
		}
	}

	private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			spr80DHealthIns2b_Sheet1.RowCount++;
		}
	}

	private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80DHealthIns1a;
	}

	private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80DHealthIns2a;
	}

	private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80DHealthIns1b;
	}

	private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80DHealthIns2b;
	}

	private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtHealthInsPremSlfFam.Text = "";
		int num = checked(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[num2, 2].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtHlthInsPremParents.Text = "";
		int num = checked(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[num2, 2].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtHlthInsPremSlfFamSrCtzn.Text = "";
		int num = checked(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[num2, 2].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtHlthInsPremParentsSrCtzn.Text = "";
		int num = checked(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[num2, 2].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
	{
		txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
	}

	private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITRDetails;
	}

	private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
	{
		if (ChkMaxMin.Checked)
		{
			TPITRMod1.MaximiseSpread(sprLTCGLand);
		}
		else
		{
			TPITRMod1.MinimisedSprad(sprLTCGLand);
		}
	}

	private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		sprCurrYearSetoff_Change(null, null);
		sprSetoffBfLosses_Change(null, null);
	}

	private void sprCGDeduction54_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprCGDeduction54);
	}

	private void sprCGDeduction54_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprCGDeduction54);
	}

	private void LinkLabel2_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		sprCGSetOffLOsses_Change(null, null);
	}

	private void btnRecal87A_Click(object sender, EventArgs e)
	{
		if (!blnRecalculate87ARebate && Operators.CompareString(TPITRMod1.strAY, "2025-26", TextCompare: false) == 0 && Conversion.Val(txtRebate87A.Text) > 0.0)
		{
			_ = Conversion.Val(txtRebate87A.Text);
			double num = 0.0;
			if (Conversion.Val(txtAggregateIncome.Text) > 0.0 && Conversion.Val(txtNormalRateTax.Text) > 0.0 && Conversion.Val(txtAggregateIncome.Text) > 700000.0 && Conversion.Val(txtAggregateIncome.Text) <= 727778.0)
			{
				num = Conversion.Val(txtAggregateIncome.Text) - 700000.0;
				txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) - num);
				if (Conversion.Val(txtRebate.Text) > 0.0)
				{
					txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtRebate87A.Text) - Conversion.Val(txtRebate.Text));
				}
				if (Conversion.Val(txtRebate87A.Text) < 0.0)
				{
					txtRebate87A.Text = Conversions.ToString(0);
				}
				blnRecalculate87ARebate = true;
			}
		}
	}

	private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(cboStatus.Text, "HUF", TextCompare: false) != 0)
		{
			cboSubResident.Enabled = true;
			return;
		}
		cboSubResident.Text = "";
		cboSubResident.Enabled = false;
	}

	private void sprCGDeduction54B_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprCGDeduction54B);
	}

	private void sprCGDeduction54B_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprCGDeduction54B);
	}

	private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprCGDeduction54EC);
	}

	private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprCGDeduction54EC);
	}

	private void sprCGDeduction54F_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprCGDeduction54F);
	}

	private void sprCGDeduction54F_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprCGDeduction54F);
	}

	private void sprCGDeduction115F_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(sprCGDeduction115F);
	}

	private void sprCGDeduction115F_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(sprCGDeduction115F);
	}

	private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprHPInterest_Sheet1.RowCount++;
		}
	}

	private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprHPInterest;
	}

	private void sprDeduct8_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprDeduct8_Sheet1.RowCount++;
		}
	}

	private void sprDeduct7_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
	}

	private void spr80U_Leave(object sender, EventArgs e)
	{
		TPITRMod1.MinimisedSprad(spr80U);
	}

	private void spr80U_Enter(object sender, EventArgs e)
	{
		TPITRMod1.MaximiseSpread(spr80U);
	}

	private void spr80U_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = spr80U;
	}

	private void txtEligibleAmountOfDedn_TextChanged(object sender, EventArgs e)
	{
		txt80DAllowable.Text = Conversions.ToString(Conversion.Val(txtEligibleAmountOfDedn.Text));
	}

	private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-05/Instructions_ITR2_AY2021_22.pdf");
	}

	private void sprOS89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtOSNotified89A.Text = Conversions.ToString(0);
		int num = checked(sprOS89A_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(sprOS89A_Sheet1.Cells[num2, 1].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void sprESOP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
	{
		TabPage23.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
		ITRDetailsSheet();
	}

	private void sprESOP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
		int num = checked(sprESOP_Sheet1.NonEmptyRowCount - 1);
		int num2 = 0;
		while (true)
		{
			int num3 = num2;
			int num4 = num;
			if (num3 <= num4)
			{
				txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[num2, 7].Value));
				num2 = checked(num2 + 1);
				continue;
			}
			break;
		}
	}

	private void sprVDA_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprVDA;
	}
}
