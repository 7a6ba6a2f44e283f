using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1_26 : global::System.Windows.Forms.Form
	{
		private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			var _with1 = this;
			_with1.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(_with1.txtAdvTaxPaid.Text) + Conversion.Val(_with1.txtTDSPaid.Text) + Conversion.Val(_with1.txtSATaxPaid.Text) + Conversion.Val(_with1.txtTCSPaid.Text));
		}

		private void txtTDSPaid_TextChanged(object sender, System.EventArgs e)
		{
			var _with2 = this;
			_with2.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(_with2.txtAdvTaxPaid.Text) + Conversion.Val(_with2.txtTDSPaid.Text) + Conversion.Val(_with2.txtSATaxPaid.Text) + Conversion.Val(_with2.txtTCSPaid.Text));
		}

		private void txtSATaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			var _with3 = this;
			_with3.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(_with3.txtAdvTaxPaid.Text) + Conversion.Val(_with3.txtTDSPaid.Text) + Conversion.Val(_with3.txtSATaxPaid.Text) + Conversion.Val(_with3.txtTCSPaid.Text));
		}

		private void txtTCSPaid_TextChanged(object sender, System.EventArgs e)
		{
			var _with4 = this;
			_with4.txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(_with4.txtAdvTaxPaid.Text) + Conversion.Val(_with4.txtTDSPaid.Text) + Conversion.Val(_with4.txtSATaxPaid.Text) + Conversion.Val(_with4.txtTCSPaid.Text));
		}

		private void txtTotalTaxPaid_TextChanged_1(object sender, System.EventArgs e)
		{
			var _with5 = this;
			if (Conversion.Val(_with5.txtTotTxplsIntrst.Text) > Conversion.Val(_with5.txtTotalTaxPaid.Text))
			{
				_with5.txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(_with5.txtTotTxplsIntrst.Text) - Conversion.Val(_with5.txtTotalTaxPaid.Text)));
				_with5.txtRefund.Text = 0.ToString();
			}
			else
			{
				_with5.txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(_with5.txtTotalTaxPaid.Text) - Conversion.Val(_with5.txtTotTxplsIntrst.Text)));
				_with5.txtTaxPayable.Text = 0.ToString();
			}
		}

		private void txt87A_TextChanged(object sender, System.EventArgs e)
		{
			var _with6 = this;
			_with6.txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(_with6.txtTaxPayableIncome.Text) - Conversion.Val(_with6.txt87A.Text));
		}

		private void txtTaxPayableAfterRebate_TextChanged(object sender, System.EventArgs e)
		{
			var _with7 = this;
			_with7.txtEducationCess.Text = Math.Round(Conversion.Val(_with7.txtTaxPayableAfterRebate.Text) * 0.04).ToString();
			if (Conversion.Val(_with7.txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1)
			{
				_with7.txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
			}
			_with7.txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(_with7.txtTaxPayableAfterRebate.Text) + Conversion.Val(_with7.txtEducationCess.Text));
		}

		private void txtEducationCess_TextChanged(object sender, System.EventArgs e)
		{
			txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
		}

		private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1);
		}


		private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			CallDeduction();
		}

		private void txtSalIncome_TextChanged(object sender, System.EventArgs e)
		{
			var _with17 = this;
			_with17.txtHPTotalIncome.Text = (Conversion.Val(_with17.txtHousePropIncome.Text)).ToString();
			if (Operators.CompareString(_with17.cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(_with17.txtHousePropIncome.Text) < 0)
			{
				_with17.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(_with17.txtSalIncome.Text) + Conversion.Val(_with17.txtOtherIncome.Text));
				_with17.txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(_with17.txtGrossTotalIncome.Text) + Conversion.Val(_with17.txtLTCG112A.Text));
			}
			else
			{
				_with17.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(_with17.txtSalIncome.Text) + Conversion.Val(_with17.txtHousePropIncome.Text) + Conversion.Val(_with17.txtOtherIncome.Text));
				_with17.txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(_with17.txtGrossTotalIncome.Text) + Conversion.Val(_with17.txtLTCG112A.Text));
			}
		}

		private void sprTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with19 = this;
			_with19.txtTotAdvTxAmt.Text = 0.ToString();
			int loopTo = (_with19.sprTxPayment_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with19.txtTotAdvTxAmt.Text = Conversions.ToString(Conversion.Val(_with19.txtTotAdvTxAmt.Text) + Conversion.Val(_with19.sprTxPayment_Sheet1.Cells[i, 4].Value));
		}

		private void sprTDS16AB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with20 = this;
			_with20.txtTotTaxDeductedFrmSal.Text = 0.ToString();
			int loopTo = (_with20.sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
			{
				_with20.txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(_with20.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(_with20.sprTDS16AB_Sheet1.Cells[i, 3].Value));
			}
			_with20.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(_with20.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(_with20.txtTotAmtClaimed.Text) + Conversion.Val(_with20.txtTDS26QC.Text));
		}

		private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			double HraRentPaidMinus10PerOfSalary = 0;
			sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));

			if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0)
			{
				HraRentPaidMinus10PerOfSalary = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1);
			}
			sprHRACalculation_Sheet1.Cells[6, 1].Value = (Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - HraRentPaidMinus10PerOfSalary);

			if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0)
			{
				sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
			}

			if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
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
			var d = a;

			if (b < d)
			{
				d = b;
			}

			if (c < d)
			{
				d = c;
			}

			return d;
		}

		private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with26 = this;
			_with26.txtTotTaxDctdOthThanSal.Text = 0.ToString();
			_with26.txtTotAmtClaimed.Text = 0.ToString();
			int loopTo = (_with26.sprTDS16A_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
			{
				_with26.txtTotTaxDctdOthThanSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(_with26.txtTotTaxDctdOthThanSal.Text), _with26.sprTDS16A_Sheet1.Cells[i, 4].Value));
				_with26.txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(_with26.txtTotAmtClaimed.Text) + Conversion.Val(_with26.sprTDS16A_Sheet1.Cells[i, 5].Value));
			}
			_with26.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(_with26.txtTotTaxDeductedFrmSal.Text) + Conversion.Val(_with26.txtTotAmtClaimed.Text) + Conversion.Val(_with26.txtTDS26QC.Text));
		}

		private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with34 = this;
			_with34.txttotHPInt.Text = "";
			int loopTo = (_with34.sprHPInterest_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with34.txttotHPInt.Text = Conversions.ToString(Conversion.Val(_with34.txttotHPInt.Text) + Conversion.Val(_with34.sprHPInterest_Sheet1.Cells[i, 7].Value));
		}

		private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			var _with35 = this;
			if (e.AdvanceNext)
				_with35.sprHPInterest_Sheet1.RowCount += 1;
		}

		private void sprHPInterest_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHPInterest;
		}


		private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			var _with37 = this;
			if (e.AdvanceNext)
				_with37.sprInt80EEB_Sheet1.RowCount += 1;
		}

		private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			var _with38 = this;
			if (e.AdvanceNext)
				_with38.sprInt80EEA_Sheet1.RowCount += 1;
		}

		private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			var _with39 = this;
			if (e.AdvanceNext)
				_with39.sprInt80EE_Sheet1.RowCount += 1;
		}

		private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			var _with40 = this;
			if (e.AdvanceNext)
				_with40.sprInt80E_Sheet1.RowCount += 1;
		}

		private void sprInt80E_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80E;
		}

		private void sprInt80EE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EE;
		}

		private void sprInt80EEA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EEA;
		}

		private void sprInt80EEB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprInt80EEB;
		}

		private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with45 = this;
			_with45.txtTot80E.Text = "";
			int loopTo = (_with45.sprInt80E_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with45.txtTot80E.Text = Conversions.ToString(Conversion.Val(_with45.txtTot80E.Text) + Conversion.Val(_with45.sprInt80E_Sheet1.Cells[i, 6].Value));
		}

		private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with46 = this;
			_with46.txtTot80EE.Text = "";
			int loopTo = (_with46.sprInt80EE_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with46.txtTot80EE.Text = Conversions.ToString(Conversion.Val(_with46.txtTot80EE.Text) + Conversion.Val(_with46.sprInt80EE_Sheet1.Cells[i, 6].Value));
		}

		private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with47 = this;
			_with47.txtTot80EEA.Text = "";
			int loopTo = (_with47.sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with47.txtTot80EEA.Text = Conversions.ToString(Conversion.Val(_with47.txtTot80EEA.Text) + Conversion.Val(_with47.sprInt80EEA_Sheet1.Cells[i, 6].Value));
		}


		private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with48 = this;
			_with48.txtTot80EEB.Text = "";
			int loopTo = (_with48.sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i += 1)
				_with48.txtTot80EEB.Text = Conversions.ToString(Conversion.Val(_with48.txtTot80EEB.Text) + Conversion.Val(_with48.sprInt80EEB_Sheet1.Cells[i, 6].Value));
		}
	}

}
