using System.Net.NetworkInformation;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
namespace ElveTra
{
	public partial class frmITR4_25 : System.Windows.Forms.Form
	{
		private void txtBusinessIncome_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtHouseIncome.Text) < -200000)
			{
				txtHouseIncome.Text = Conversions.ToString(-200000);
			}
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(txtHouseIncome.Text) < 0)
			{

				txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncom.Text));
				txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));

				return;
			}
			txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text));
			txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));

		}

		private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			CallDeduction();
		}
		private void txtTotalDeduction_TextChanged(object sender, System.EventArgs e)
		{
			txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
			txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) - Conversion.Val(txtTotalDeduction.Text));

			if (Conversion.Val(txtTotalIncome.Text) < 0)
			{
				txtTotalIncome.Text = Conversions.ToString(0);
			}
			txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
		}
		private void txtTaxPayableIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
		}
		private void txtTaxPayableAfterRebate_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtTaxPayableAfterRebate.Text) < 0)
			{
				txtTaxPayableAfterRebate.Text = Conversions.ToString(0);
			}
			txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04d));
			if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1)
			{
				txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
			}
			txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
		}
		private void txtEducationCess_TextChanged(object sender, System.EventArgs e)
		{
			txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
		}

		private void txtInterest234A_TextChanged(object sender, System.EventArgs e)
		{
			txtTotIntrstPayable.Text = Conversions.ToString(Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text));
		}
		private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		private void txtTaxPlusSCEduCess_TextChanged(object sender, System.EventArgs e)
		{
			txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
		}

		private void txtBalanceTaxPayable_TextChanged(object sender, System.EventArgs e)
		{
			txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
		}

		private void txtTotIntrstPayable_TextChanged(object sender, System.EventArgs e)
		{
			txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
		}
		private void txtTotalTaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
			{
				txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
			}
			else
			{
				txtTaxPayable.Text = Conversions.ToString(0);
			}
			if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
			{
				txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
			}
			else
			{
				txtRefund.Text = Conversions.ToString(0);
			}
		}
		private void txtTotTxplsIntrst_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
			{
				txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
			}
			else
			{
				txtTaxPayable.Text = Conversions.ToString(0);
			}
			if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
			{
				txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
			}
			else
			{
				txtRefund.Text = Conversions.ToString(0);
			}
		}

		private void txtPIncFrmHVehicles_TextChanged(object sender, System.EventArgs e)
		{
			txtTotal44AE.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
			if (Conversion.Val(txtTotal44AE.Text) < 0)
			{
				txtTotal44AE.Text = Conversions.ToString(0);
			}
		}
		private void sprTaxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotAdvTxAmt.Text = Conversions.ToString(0);
			int loopTo = sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
			for (int iRow = 0; iRow <= loopTo; iRow++)
				txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(sprTaxPayment_Sheet1.Cells[iRow, 4].Value));
		}
		private void sprTaxPayment_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTotAdvTxAmt.Text = Conversions.ToString(0);
			int loopTo = sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
			for (int iRow = 0; iRow <= loopTo; iRow++)
				txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(sprTaxPayment_Sheet1.Cells[iRow, 4].Value));
		}
		private void sprTDSOnOthThanSal_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotAmtClaimed.Text = Conversions.ToString(0);

			short loopTo = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
				txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[iRow, 4].Value));

			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
		}
		private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTCSTotAmtClaimed.Text = Conversions.ToString(0);

			short loopTo = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
				txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(sprTCS_Sheet1.Cells[iRow, 4].Value));
			txtTCSPaid.Text = txtTCSTotAmtClaimed.Text;
		}
		private void spr80GA_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
			{
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[iRow, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[iRow, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[iRow, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[iRow, 10].Value));
			}
		}
		private void spr80GB_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			short loopTo = (short)(spr80GB_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
			{
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[iRow, 7].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[iRow, 8].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[iRow, 9].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[iRow, 10].Value));
			}
		}
		private void spr80GC_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{

			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			short loopTo = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
			{
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[iRow, 7].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[iRow, 8].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[iRow, 9].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[iRow, 10].Value));
			}
		}
		private void spr80GD_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{

			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			short loopTo = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
			{
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[iRow, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[iRow, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[iRow, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[iRow, 10].Value));
			}
		}
		private void txtAmtDonationA_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalDonat80G.Text = Conversions.ToString(Conversion.Val(txtAmtDonationD.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationA.Text));
		}
		private void txtELgAmtDonationA_TextChanged(object sender, System.EventArgs e)
		{
			txtTotEligibleDonat80G.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
		}

		private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprDeduction_Sheet1.RowCount += 1;
		}
		private void sprTaxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprTaxPayment_Sheet1.RowCount += 1;
		}
		private void spr44ADBuss_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr44ADBuss;
		}
		private void sprTDSOnSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprTDSOnSalary_Sheet1.RowCount += 1;
		}
		private void sprTDSOnOthThanSal_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprTDSOnOthThanSal_Sheet1.RowCount += 1;
		}
		private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprTCS_Sheet1.RowCount += 1;
		}
		private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				spr80GA_Sheet1.RowCount += 1;
		}
		private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
			{
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[iRow, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[iRow, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[iRow, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[iRow, 10].Value));
			}
		}
		private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value);
		}
		private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				spr80GB_Sheet1.RowCount += 1;
		}
		private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				spr80GC_Sheet1.RowCount += 1;
		}
		private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				spr80GD_Sheet1.RowCount += 1;
		}
		private void sprTDSOnSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
			short loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
			for (short iRow = 0; iRow <= loopTo; iRow += 1)
				txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(sprTDSOnSalary_Sheet1.Cells[iRow, 3].Value));
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
		}
	}
}
