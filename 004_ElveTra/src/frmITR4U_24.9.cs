/*
 * Event handlers for a Windows Forms tax-return form keep a chain of text boxes and FarPoint
 * Spread sheets recalculated as the user edits. Income boxes sum into gross total income, and
 * deductions are taken off that to give total income. Tax after rebate gets a 4% cess; relief is
 * subtracted and interest added, and the result is compared with total tax paid to give either a
 * payable or a refund amount. Handlers pass results along by writing the Text of other boxes, and
 * the sheet handlers rebuild their totals from zero on every change. Conversion.Val reads the
 * leading number of a text and gives 0 for empty or non-numeric text.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;

namespace ElveTra
{
	public partial class frmITR4U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// House income is floored at -200000 before summing, so -250000 becomes -200000. The
		/// regime comparison is case-sensitive, so only "Yes" matches. Under that regime a negative
		/// house income is left out: with business 500000, salary 300000 and house -200000, gross
		/// is 800000 plus other income, against 600000 plus other income otherwise.
		/// </summary>
		private void txtBusinessIncome_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtHouseIncome.Text) < -200000)
			{
				txtHouseIncome.Text = ((int)-200000).ToString();
			}
			if (string.Compare(cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(txtHouseIncome.Text) < 0)
			{
				txtGrossTotalIncome.Text = (Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncom.Text)).ToString();
			}
			else
			{
				txtGrossTotalIncome.Text = (Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text)).ToString();
			}
		}

		/// <summary>
		/// Leaves all recalculation for this sheet to CallDeduction, which runs on each cell
		/// change.
		/// </summary>
		private void sprDeduction_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			CallDeduction();
		}

		/// <summary>
		/// Total income is gross total income minus total deduction, floored at zero so deductions
		/// larger than income never yield a negative figure.
		/// </summary>
		private void txtTotalDeduction_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			txtTotalIncome.Text = (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text)).ToString();
			if (Conversion.Val(txtTotalIncome.Text) < 0)
			{
				txtTotalIncome.Text = (0).ToString();
			}
			// The floored value goes through TPITRMod1.RoundNumberToNearest10, and Math.Round then
			// makes it a whole number, rounding .5 to the even neighbour.
			txtTotalIncome.Text = (System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text)))).ToString();
		}

		private void txtTaxPayableIncome_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Takes the txt87A rebate off the tax on income. The result may be negative here; the
			// handler for the after-rebate box floors it at zero.
			txtTaxPayableAfterRebate.Text = (Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text)).ToString();
		}

		private void txtTaxPayableAfterRebate_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// The after-rebate value is floored at zero before the cess is worked out from it.
			if (Conversion.Val(txtTaxPayableAfterRebate.Text) < 0)
			{
				txtTaxPayableAfterRebate.Text = (0).ToString();
			}

			// The cess is 4% of tax after rebate, rounded to a whole number; 12512 gives 500.48,
			// which becomes 500.
			txtEducationCess.Text = (System.Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04)).ToString();

			// If the computed cess is exactly 1 above the EduCess value in the first row of
			// dtTaxDetails, the stored value is used instead; for example a computed 500 against a
			// stored 499 shows 499. Reading Rows[0] requires dtTaxDetails to hold at least one
			// row.
			if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1)
			{
				txtEducationCess.Text = Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()).ToString();
			}

			// The sum is taken after any cess correction, so it uses the final cess shown.
			txtTaxPlusSCEduCess.Text = (Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text)).ToString();
		}

		private void txtEducationCess_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Repeats the tax-plus-cess sum so that an edit to the cess box alone also refreshes
			// the total.
			txtTaxPlusSCEduCess.Text = (Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text)).ToString();
		}

		private void txtInterest234A_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Total interest is the sum of the four interest boxes, recomputed in full when the
			// 234A box changes.
			txtTotIntrstPayable.Text = (Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text)).ToString();
		}

		private void txtAdvTaxPaid_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Total tax paid is the sum of the advance-tax, TCS, TDS and txtSATaxPaid boxes.
			txtTotalTaxPaid.Text = (Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text)).ToString();
		}

		private void txtTaxPlusSCEduCess_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Balance is tax plus cess minus the txtRelief89 amount; it is not floored, so it can
			// be negative.
			txtBalanceTaxPayable.Text = (Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text)).ToString();
		}

		private void txtBalanceTaxPayable_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Same sum as the interest-box handler, so a change to either input refreshes the
			// combined figure.
			txtTotTxplsIntrst.Text = (Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text)).ToString();
		}

		private void txtTotIntrstPayable_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			txtTotTxplsIntrst.Text = (Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text)).ToString();
		}

		private void txtTotalTaxPaid_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// At most one of payable and refund is nonzero; if due and paid are equal, both are 0.
			// Due 45678 against paid 40000 gives a difference of 5678, which goes through
			// RoundNumberToNearest10 into the payable box.
			if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
			{
				txtTaxPayable.Text = (TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text))).ToString();
			}
			else
			{
				txtTaxPayable.Text = (0).ToString();
			}
			// The refund is the mirror case: paid above due, with the excess rounded the same way.
			if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
			{
				txtRefund.Text = (TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text))).ToString();
			}
			else
			{
				txtRefund.Text = (0).ToString();
			}
		}

		private void txtTotTxplsIntrst_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// Same payable and refund split as the total-paid handler, so an edit on either side
			// gives the same outcome.
			if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
			{

				txtTaxPayable.Text = (TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text))).ToString();
			}
			else
			{
				txtTaxPayable.Text = (0).ToString();
			}
			if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
			{
				txtRefund.Text = (TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text))).ToString();
			}
			else
			{
				txtRefund.Text = (0).ToString();
			}
		}

		private void txtPIncFrmHVehicles_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// The 44AE total is the vehicle income box minus txtSalaryInterestPaid, floored at
			// zero.
			txtTotal44AE.Text = (Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text)).ToString();
			if (Conversion.Val(txtTotal44AE.Text) < 0)
			{
				txtTotal44AE.Text = (0).ToString();
			}
		}

		private void sprTaxPayment_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			// The total is reset to zero first, so each change sums column 4 afresh rather than
			// adding to an old total.
			txtTotAdvTxAmt.Text = (0).ToString();
			// Row indexes run from 0 to NonEmptyRowCount - 1. With no rows the loop is skipped and
			// the total stays 0. Empty cells count as 0 through Val.
			int loopTo = sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
			for (int rCnt = 0; rCnt <= loopTo; rCnt++)
				txtTotAdvTxAmt.Text = (Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(sprTaxPayment_Sheet1.Cells[rCnt, 4].Value)).ToString();
		}

		private void sprTaxPayment_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			// Does the same column-4 sum from the EditChange event, so the total follows the cell
			// being edited as well as finished changes.
			txtTotAdvTxAmt.Text = (0).ToString();
			int loopTo = sprTaxPayment_Sheet1.NonEmptyRowCount - 1;
			for (int rCnt = 0; rCnt <= loopTo; rCnt++)
				txtTotAdvTxAmt.Text = (Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(sprTaxPayment_Sheet1.Cells[rCnt, 4].Value)).ToString();
		}

		private void sprTDSOnOthThanSal_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			short rCnt;
			// Sums column 4 of the TDS-other-than-salary sheet into its own total before the
			// combined figure is rebuilt.
			txtTotAmtClaimed.Text = (0).ToString();
			short loopTo = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
			for (rCnt = (short)(0); rCnt <= loopTo; rCnt = (short)(rCnt + 1))
				txtTotAmtClaimed.Text = (Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[rCnt, 4].Value)).ToString();
			// TDS paid combines the salary TDS total, this sheet's total and txtTDS26QC. The
			// salary sheet handler does the same recombination, so a change on either sheet
			// refreshes it.
			txtTDSPaid.Text = (Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text)).ToString();
		}

		private void sprTCS_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			short rCnt;
			txtTCSTotAmtClaimed.Text = (0).ToString();
			short loopTo = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
			for (rCnt = (short)(0); rCnt <= loopTo; rCnt = (short)(rCnt + 1))
				txtTCSTotAmtClaimed.Text = (Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(sprTCS_Sheet1.Cells[rCnt, 4].Value)).ToString();
			// The TCS claimed total is copied unchanged into the TCS paid box, which feeds total
			// tax paid.
			txtTCSPaid.Text = txtTCSTotAmtClaimed.Text;
		}

		private void spr80GA_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			// All four donation totals for section A are zeroed, then rebuilt from every row.
			// Columns 7, 8, 9 and 10 hold cash, other, amount and eligible amount.
			txtAmtDonationA.Text = (0).ToString();
			txtELgAmtDonationA.Text = (0).ToString();
			txtCashDonationA.Text = (0).ToString();
			txtOthDonationA.Text = (0).ToString();
			short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short index = 0; index <= loopTo; index = (short)(index + 1))
			{
				// Unlike the other sheet totals, cell values here are added through late-bound
				// Operators.AddObject, not parsed with Val.
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[index, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[index, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[index, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[index, 10].Value));
			}
		}

		private void spr80GB_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			// Same four-column rebuild as section A, writing to the section B boxes.
			txtAmtDonationB.Text = (0).ToString();
			txtELgAmtDonationB.Text = (0).ToString();
			txtCashDonationB.Text = (0).ToString();
			txtOthDonationB.Text = (0).ToString();
			short loopTo = (short)(spr80GB_Sheet1.NonEmptyRowCount - 1);
			for (short index = 0; index <= loopTo; index = (short)(index + 1))
			{
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[index, 7].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[index, 8].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[index, 9].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[index, 10].Value));
			}
		}

		private void spr80GC_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			// Same four-column rebuild, writing to the section C boxes.
			txtAmtDonationC.Text = (0).ToString();
			txtELgAmtDonationC.Text = (0).ToString();
			txtCashDonationC.Text = (0).ToString();
			txtOthDonationC.Text = (0).ToString();
			short loopTo = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
			for (short index = 0; index <= loopTo; index = (short)(index + 1))
			{
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[index, 7].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[index, 8].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[index, 9].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[index, 10].Value));
			}
		}

		private void spr80GD_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
		{
			// Same four-column rebuild for section D. The cash box here is txtCashDonationd,
			// spelled with a lowercase d.
			txtAmtDonationD.Text = (0).ToString();
			txtELgAmtDonationD.Text = (0).ToString();
			txtCashDonationd.Text = (0).ToString();
			txtOthDonationD.Text = (0).ToString();
			short loopTo = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
			for (short index = 0; index <= loopTo; index = (short)(index + 1))
			{
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[index, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[index, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[index, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[index, 10].Value));
			}
		}

		private void txtAmtDonationA_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// The 80G donation total adds the amount boxes of all four sections, recomputed in
			// full whenever section A's amount changes.
			txtTotalDonat80G.Text = (Conversion.Val(txtAmtDonationD.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationA.Text)).ToString();
		}

		private void txtELgAmtDonationA_TextChanged(object eventSender, System.EventArgs eventArgs)
		{
			// The eligible 80G total adds the four section eligible amounts the same way.
			txtTotEligibleDonat80G.Text = (Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text)).ToString();
		}

		private void sprDeduction_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			// When the user advances forward, one row is appended so that entry can continue. The
			// other Advance handlers do the same for their own sheets.
			if (eventArgs.AdvanceNext)
			{
				sprDeduction_Sheet1.RowCount = sprDeduction_Sheet1.RowCount + 1;
			}
		}

		private void sprTaxPayment_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				sprTaxPayment_Sheet1.RowCount = sprTaxPayment_Sheet1.RowCount + 1;
			}
		}

		private void spr44ADBuss_MouseDown(object eventSender, MouseEventArgs eventArgs)
		{
			// Records this sheet in the shared TPITRMod1.activeSpread member when a mouse button
			// goes down on it.
			TPITRMod1.activeSpread = spr44ADBuss;
		}

		private void sprTDSOnSalary_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				sprTDSOnSalary_Sheet1.RowCount = sprTDSOnSalary_Sheet1.RowCount + 1;
			}
		}

		private void sprTDSOnOthThanSal_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				sprTDSOnOthThanSal_Sheet1.RowCount = sprTDSOnOthThanSal_Sheet1.RowCount + 1;
			}
		}

		private void sprTCS_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;
			}
		}

		private void spr80GA_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
			}
		}

		private void spr80GA_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			// Repeats the section A rebuild from the sheet's Change event, so the totals update
			// through both events.
			txtAmtDonationA.Text = (0).ToString();
			txtELgAmtDonationA.Text = (0).ToString();
			txtCashDonationA.Text = (0).ToString();
			txtOthDonationA.Text = (0).ToString();
			short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short index = 0; index <= loopTo; index = (short)(index + 1))
			{
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[index, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[index, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[index, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[index, 10].Value));
			}
		}

		private void spr80GA_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			// Sets column 9 of the edited row to column 7 plus column 8; cash 2000 and other 3000
			// give 5000. That column then feeds the section A amount total.
			spr80GA_Sheet1.Cells[eventArgs.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[eventArgs.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[eventArgs.Row, 8].Value);
		}

		private void spr80GB_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
			}
		}

		private void spr80GC_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
			}
		}

		private void spr80GD_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
			}
		}

		private void sprTDSOnSalary_Change(object eventSender, ChangeEventArgs eventArgs)
		{
			short rCnt;
			// The salary TDS sheet is summed from column 3, not column 4, before TDS paid is
			// recombined.
			txtTotTaxDeductedFrmSal.Text = (0).ToString();
			short loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
			for (rCnt = (short)(0); rCnt <= loopTo; rCnt = (short)(rCnt + 1))
				txtTotTaxDeductedFrmSal.Text = (Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(sprTDSOnSalary_Sheet1.Cells[rCnt, 3].Value)).ToString();
			txtTDSPaid.Text = (Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text)).ToString();
		}

		private void sprTDSOnSalary_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			// Keeps the salary TDS total current while a cell is edited, but leaves TDS paid for
			// the Change handler to update.
			txtTotTaxDeductedFrmSal.Text = (0).ToString();
			short loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
			for (short rCnt = 0; rCnt <= loopTo; rCnt = (short)(rCnt + 1))
				txtTotTaxDeductedFrmSal.Text = (Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(sprTDSOnSalary_Sheet1.Cells[rCnt, 3].Value)).ToString();
		}
	}
}
