using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		private void sprScheduleD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotAmountAppliedPY.Text = Conversions.ToString(0);
			txtTotAmountToBeApplied.Text = Conversions.ToString(0);
			txtTotAmountAppliedCurrAY.Text = Conversions.ToString(0);
			txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(0);
			txtTotBalanceAmount.Text = Conversions.ToString(0);
			txtoutofdeemed.Text = Conversions.ToString(0);
			txtAmtEalierAY.Text = Conversions.ToString(0);
					i = 0;
			int loopTo = sprScheduleD_Sheet1.NonEmptyRowCount - 1;
			while (i <= loopTo)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 6].Value)) < 0.0d)
				{
					sprScheduleD_Sheet1.Cells[i, 9].Value = 0;
				}
				else
				{
					sprScheduleD_Sheet1.Cells[i, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 6].Value));
				}
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 7].Value)) < 0.0d)
				{
					sprScheduleD_Sheet1.Cells[i, 8].Value = 0;
				}
				else
				{
					sprScheduleD_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 7].Value));
				}
				txtTotAmountAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 1].Value)));
				txtoutofdeemed.Text = Conversions.ToString(Conversion.Val(txtoutofdeemed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 4].Value)));
				txtAmtEalierAY.Text = Conversions.ToString(Conversion.Val(txtAmtEalierAY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 5].Value)));
				txtTotAmountToBeApplied.Text = Conversions.ToString(Conversion.Val(txtTotAmountToBeApplied.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 6].Value)));
				txtTotAmountAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountAppliedCurrAY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 7].Value)));
				txtTotAmountNotAppliedCurrAY.Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 8].Value)));
				txtTotBalanceAmount.Text = Conversions.ToString(Conversion.Val(txtTotBalanceAmount.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 9].Value)));
				if (Operators.CompareString(sprScheduleD_Sheet1.Cells[i, 0].Text, TPITRMod1.strFY, false) == 0)
				{
					txtAmtDeemedToBeApplied.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprScheduleD_Sheet1.Cells[i, 1].Value)));
				}
							i = checked(i + 1);
			}
					sprBalanceSheet_Sheet1.Cells[6, 6].Value = Conversion.Val(txtTotBalanceAmount.Text);
		}
		private void sprScheduleD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView withEventField_sprScheduleD_Sheet1 = sprScheduleD_Sheet1;
						FarPoint.Win.Spread.SheetView withBlock_sprScheduleD_Sheet1 = withEventField_sprScheduleD_Sheet1;
						withEventField_sprScheduleD_Sheet1.RowCount = checked(withBlock_sprScheduleD_Sheet1.RowCount + 1);
			}
		}
		private void txtTotalContriFund_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", false) == 0 |  cboSecExemptionClaimed.Text.Contains("v"))
			{
				txtVolContribution.Text = Conversions.ToString(Conversion.Val(txtTotalContriFund.Text) - Conversion.Val(txtCorpusFundDonation.Text) - Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtDonationOther.Text));
			}
		}
		private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0.0d | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0.0d)
			{
				txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
			}
			else
			{
				if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
				{
					txtPartB310.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
				}
				else
				{
					txtSpecialRateIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
				}
			}
		}
		private void Verification(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
		{
			ITR7.Verification = new BriteRex.API21.ITR7_25MainJson.ITR7Json.VerificationJson();
			ITR7.Verification.Declaration = new BriteRex.API21.ITR7_25MainJson.ITR7Json.VerificationJson.DeclarationJson();
			ITR7.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
			ITR7.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
			ITR7.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerfPAN.Text);
			if (Operators.CompareString(cboCapacity.Text, "", false) != 0)
			{
				ITR7.Verification.Declaration.Capacity = Strings.UCase(cboCapacity.Text.Substring(0, 2).ToString());
			}
			else
			{
				ITR7.Verification.Declaration.Capacity = "";
			}
			if (Information.IsDate(mskDate.Text))
			{
				ITR7.Verification.Date = Conversions.ToDate(mskDate.Text).ToString("yyyy-MM-dd");
			}
			else
			{
				ITR7.Verification.Date = DateTime.Today.ToString("yyyy-MM-dd");
			}
			ITR7.Verification.Place = Strings.Trim(txtVerfPlace.Text);
		}
		private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[e.Row, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[e.Row, 7].Value));
			}
		}
	}
}
