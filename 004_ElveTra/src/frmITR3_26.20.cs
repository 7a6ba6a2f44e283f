/*
 * Event handlers on a Windows Forms income-tax return form that recompute derived amounts whenever
 * an input text box or spreadsheet cell changes. Each handler reads amounts with Conversion.Val,
 * so blank or non-numeric text counts as 0. It computes a sum or difference, often clamped at
 * zero, and writes the result back as text into another box. Several results are the inputs of
 * later handlers, so edits flow down a chain: rate-based tax, then tax after the 87A rebate, then
 * gross tax liability, then 115JD and relief, then net and aggregate liability. Handlers also
 * share state: the blnNewTaxRegime and blnAutoCalculate flags and the module-level
 * TPITRMod1.dblExemptionSlab.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		private void txtGrossTotalIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Balance is gross total income less the 10A and Chapter VI-A deductions, floored at
			// 0; e.g. 500000 - 20000 - 150000 gives 330000, while 100000 - 0 - 150000 gives 0.
			if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
			}
		}
		private void txtDeductionChapVIA_TextChanged(object sender, System.EventArgs e)
		{
			// The balance is first passed through TPITRMod1.RoundNumberToNearest10 and Math.Round,
			// so the aggregate below and the schedule cell use the rounded figure.
			txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
			// A negative special-income total is reset to 0 before it is subtracted below, so it
			// can never raise the aggregate.
			if (Conversion.Val(txtSchSITotalIncome.Text) < 0)
			{
				txtSchSITotalIncome.Text = Conversions.ToString(0);
			}
			// The slab is shared module state and is only overwritten here when the new regime
			// flag is set; otherwise it keeps whatever value it already holds.
			if (blnNewTaxRegime)
			{
				TPITRMod1.dblExemptionSlab = 400000d;
			}
			// Aggregate income is nonzero only when balance minus special income exceeds the slab;
			// agricultural income is then added. With a slab of 400000, balance 450000, special 0
			// and agri 20000 give 470000, while balance 380000 gives 0 whatever the agricultural
			// income.
			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0)
			{
				txtAggregateIncome.Text = Conversions.ToString(0);
			}
			else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0d)
			{
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
			}
			else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0)
			{
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
			}
			else
			{
				txtAggregateIncome.Text = Conversions.ToString(0);
			}
			// A case-sensitive match on exactly "No" puts the balance into schedule cell [0,3];
			// any other text stores 0.
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
			{
				sprSCHAMT_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBalanceTotalIncome.Text);
			}
			else
			{
				sprSCHAMT_Sheet1.Cells[0, 3].Value = 0;
			}
			// Called directly with null arguments so the schedule totals refresh even though no
			// cell edit raised the event.
			sprSCHAMT_Change(null, null);
		}
		private void txtSTCGAppRate_TextChanged(object sender, System.EventArgs e)
		{
			// Total short-term gains is the sum of the three rate buckets.
			txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCG20Per.Text));
		}
		private void txtLTCG125Per_TextChanged(object sender, System.EventArgs e)
		{
			// Long-term gains total is the 12.5% bucket plus the DTAA-rate bucket.
			txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
		}
		// **************************BEGIN OTHER RELATED SOURCE********************************************
		private void txtdeemedIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Cess is 4% of tax plus surcharge, rounded and cast to int under checked, so a sum
			// beyond int range throws; e.g. 100000 + 10000 gives 4400 and a deemed tax of 114400.
			txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(0.04d * Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)))));
			// Recomputed after the cess so the total includes the freshly written cess.
			this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text) + Conversion.Val(this.txtdeemedEducation.Text));
		}
		private void txtDeemedSurcharge_TextChanged(object sender, System.EventArgs e)
		{
			// Same two steps as for the income box, so editing the surcharge also refreshes cess
			// and total.
			txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(0.04d * Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)))));
			this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text) + Conversion.Val(this.txtdeemedEducation.Text));
		}

		private void txtdeemedEducation_TextChanged(object sender, System.EventArgs e)
		{
			// Handles a direct edit of the cess; the total is only re-added here, and the 4% cess
			// is not recomputed.
			this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text) + Conversion.Val(this.txtdeemedEducation.Text));
		}
		// ************************************* END OTHER RELATED SOURCE ********************************
		// ****************************** RATE BASED CALCULATIONS *****************************
		private void txtNormalRateTax_TextChanged(object sender, System.EventArgs e)
		{
			// Normal plus special-rate tax less rebate, floored at 0 when the result is zero or
			// negative.
			if (Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0)
			{
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
			}
			else
			{
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}
		// ******************************* END RATE BASED CALCULATIONS **************************
		// ************** START COMPUTATION OF TOTAL TAX *********************
		private void txtTaxPayableOnTotalIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Not floored: a payable of 10000 with an 87A rebate of 12500 gives -2500 here, which
			// then flows into gross tax liability.
			this.txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) - Conversion.Val(this.txtRebate87A.Text));
		}
		private void txtRebate87A_TextChanged(object sender, System.EventArgs e)
		{
			this.txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) - Conversion.Val(this.txtRebate87A.Text));
		}
		private void txtTaxPybleOnRebate_TextChanged(object sender, System.EventArgs e)
		{
			// Gross liability is tax after rebate plus surcharge plus cess; the cess box has its
			// own handler that repeats this sum.
			this.txtGrossTaxLiability.Text = Conversions.ToString(checked((Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text)) + Conversion.Val(this.txtEduCess.Text)));
		}
		private void txtEduCess_TextChanged(object sender, System.EventArgs e)
		{
			this.txtGrossTaxLiability.Text = Conversions.ToString(checked((Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text)) + Conversion.Val(this.txtEduCess.Text)));
		}
		// ********************** END COMPUTATION OF TOTAL TAX *******************************
		// ******************** START Rebate ************************************************
		private void txtGrossTaxPayable_TextChanged(object sender, System.EventArgs e)
		{
			// The 115JD amount payable is gross payable less the 115JD credit, floored at 0.
			if (Conversion.Val(checked(Conversion.Val(this.txtGrossTaxPayable.Text) - Conversion.Val(this.txtTaxPaid115JD.Text))) < 0)
			{
				this.txtTaxPayable115JD.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtTaxPayable115JD.Text = Conversions.ToString(checked(Conversion.Val(this.txtGrossTaxPayable.Text) - Conversion.Val(this.txtTaxPaid115JD.Text)));
			}
		}
		private void txtRelief89_TextChanged(object sender, System.EventArgs e)
		{
			// Total relief is the sum of the 89, 90 and 91 boxes.
			txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
		}
		private void txtTaxPayable115JD_TextChanged(object sender, System.EventArgs e)
		{
			// Net liability is the 115JD payable less total relief, floored at 0.
			if (Conversion.Val(checked(Conversion.Val(this.txtTaxPayable115JD.Text) - Conversion.Val(this.txtTotalRelief.Text))) < 0)
			{
				this.txtNetTaxLiability.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtNetTaxLiability.Text = Conversions.ToString(checked(Conversion.Val(this.txtTaxPayable115JD.Text) - Conversion.Val(this.txtTotalRelief.Text)));
			}
		}
		// ******************* END Rebate *****************************************************

		private void txtInt234A_TextChanged(object sender, System.EventArgs e)
		{
			// Total interest adds the 234A, 234B, 234C, 234F and 234I amounts.
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
		}
		private void txtNetTaxLiability_TextChanged(object sender, System.EventArgs e)
		{
			// Aggregate liability is net tax plus total interest.
			this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
		}
		private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
		{
			// Advance and self-assessment amounts may be filled by sprAdvanceTax_Change when
			// auto-calculation is on.
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}
		// ********************** BEGIN Schedule HP *****************************************************
		private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Only data columns from 1 onward are recalculated; column 0 is never passed to
			// HPCalculation.
			if (e.Column > 0)
			{
				HPCalculation(Conversions.ToShort(e.Column));
			}
			// This runs after HPCalculation, but with row 4 False the calculation ignores row 5
			// anyway, so the reset to 1 only matters once row 4 becomes True.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
			{
				sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
			}
		}
		/// <summary>
		/// Recomputes one property column and then re-totals every column. Rows: 9 annual value, 10
		/// unrealised rent, 11 taxes, 12 = 10 + 11, 13 = 9 - 12 floored at 0, 14 = 13 scaled by row
		/// 5 when row 4 is True, 15 = 30% of 14, 17 = 15 + 16, 19 = 14 - 17 + 18. E.g. 300000, 0,
		/// 20000, row 4 False, row 16 50000 and row 18 0 give 280000, 84000, 134000 and 146000.
		/// </summary>
		private void HPCalculation(short intCol)
		{
			short intExp;
			double dblAnnualValue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intCol].Value));
			double dblUnrealisedRent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intCol].Value));
			double dblMunicipalTax = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intCol].Value));
			double dblTmpVar = dblUnrealisedRent + dblMunicipalTax;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTmpVar;
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = (dblAnnualValue - dblTmpVar);
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) < 0d)
			{
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}
			// Only when row 4 equals "True" is the balance multiplied by the row-5 factor;
			// otherwise row 14 is the rounded balance.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
			}
			// The 30% amount is taken only from a positive row 14; zero or a loss gives 0.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) > 0d)
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) * 0.3d));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
			}
			sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intCol].Value)));
			sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, intCol].Value)));
			// Totals are cleared to blank so each loop starts from Val("") = 0 rather than adding
			// onto the previous totals.
			txtTotalHousePropIncome.Text = "";
			txtTotalHPIncome.Text = "";
			txtTotalAnnualLetableValue.Text = "";
			txtRentUnrealised.Text = "";
			txtTaxesPaidToLA.Text = "";
			txtTotalBPlusC.Text = "";
			txtTotalBalance.Text = "";
			txTownedPropertyValue.Text = "";
			txtTotal30Perct.Text = "";
			txtTotalInterestPayable.Text = "";
			// Columns 1 through NonEmptyColumnCount - 1 are summed, so property columns must be
			// contiguous from column 1; with no data columns every total stays blank.
			var loopTo = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
			for (intExp = 1; intExp <= loopTo; intExp = checked((short)(intExp + 1)))
			{
				txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intExp].Value)));
				txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intExp].Value)));
				txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intExp].Value)));
				txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, intExp].Value)));
				txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intExp].Value)));
				// Each column's row 14 is rounded before it is added, matching the rounding used
				// when it was written.
				txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intExp].Value))));
				txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intExp].Text));
				txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intExp].Value)));
				txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intExp].Text));
				txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, intExp].Value))));
			}
		}
		// **************** END Schedule HP ****************************
		// ************** BEGIN Intra-head Comp *********************
		private void txtHousePropIncome_TextChanged(object sender, System.EventArgs e)
		{
			// ********** Set Off HP Loss
			int i;
			// HP income is mirrored into the intra-head box.
			txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
			// A loss goes into cell [0,2] as a positive amount with income cell [2,1] zeroed; a
			// gain goes into [2,1] with the loss cell zeroed, so only one of the two is nonzero.
			if (Conversion.Val(txtHousePropIncome.Text) < 0)
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(Conversion.Val(txtHousePropIncome.Text) * -1d);
				sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
				sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = txtHousePropIncome.Text;
			}
			// Rows 1 to 13 of the set-off sheet's last column are copied into column 1 of rows 0
			// to 12 of the brought-forward sheet, one row up; e.g. i = 0 reads row 1.
			for (i = 0; i <= 12; i++)
			{
				sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = checked(sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1]).Text;
			}
		}
		private void txtSalaryIncome_TextChanged(object sender, System.EventArgs e)
		{
			int i;
			txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalaryIncome.Text));
			// Salary goes into cell [1,1], and the same 13-row copy then refreshes the
			// brought-forward sheet.
			sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtSalaryIncome.Text);
			for (i = 0; i <= 12; i++)
			{
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = checked(this.sprCurrYearSetoff_Sheet1.Cells[i + 1, this.sprCurrYearSetoff_Sheet1.ColumnCount - 1]).Text;
			}
		}
		private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Both capital-gains sheets recompute through the same CalculateTotalCG call.
			CalculateTotalCG();
		}
		private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			CalculateTotalCG();
		}

		private void txtTotalLTCG_TextChanged(object sender, System.EventArgs e)
		{
		}

		// *************** END Intra Head Comp ***********************
		private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
		{
			// The wait cursor stays up for the length of the preview call.
			this.Cursor = Cursors.WaitCursor;
			AcknowledgementPreview();
			this.Cursor = Cursors.Default;
		}
		/// <summary>
		/// Sums column 1 over the non-empty rows of the given sheet and shows the result as a
		/// button caption in sprLTCG_Sheet1 at the given cell, whatever sheet was passed. A total
		/// of exactly 0 shows "Details" with value 0; rows of 1000 and 2500 show "3500" with value
		/// 3500.
		/// </summary>
		private void SetTotalDeduction(ref FarPoint.Win.Spread.SheetView Spread, int RowToSet, int ColToSet)
		{
			var objButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
			double dblTotalDeduction = 0d;
			var loopTo = checked(Spread.NonEmptyRowCount - 1);
			for (int row = 0; row <= loopTo; row = checked(row + 1))
			{
				dblTotalDeduction += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[row, 1].Value));
			}
			if (dblTotalDeduction == 0d)
			{
				objButtonCell.Text = "Details";
				this.sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = objButtonCell;
				this.sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = 0;

			}
			else
			{
				objButtonCell.Text = Conversions.ToString(dblTotalDeduction);
				this.sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = objButtonCell;
				this.sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = dblTotalDeduction;
			}
		}
		private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Brought-forward losses set off is the sum of row 14 across columns 2, 3 and 4.
			txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[14, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[14, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[14, 4].Value)));
		}
		// ********* END SetOff Bf losses *********************************
		// ************ Incoe exempt under sec 10 *************************
		private void txtOtherExemptIncome_TextChanged(object sender, System.EventArgs e)
		{
			// Exempt income total adds interest, agricultural, other, pass-through and DTAA exempt
			// amounts.
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtGrossAgri.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtExemptDTAA.Text));
		}
		private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i;
			// The three totals are blanked so the loop below sums from 0 over columns 2, 3 and 4
			// of every non-empty row.
			txtSchdSITotal.Text = "";
			txtSITotInc.Text = "";
			txtSITAXTotal.Text = "";
			var loopTo = checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= loopTo; i++)
			{
				txtSITotInc.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITotInc.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
				txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
				this.txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
			}
			// Called directly because setting a text box to its current text does not raise
			// TextChanged, so the copies below would otherwise be skipped.
			txtSchdSITotal_TextChanged(null, null);
		}
		private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
		{
			// Special-rate income and tax are copied from the schedule totals into the rate-based
			// boxes.
			txtSplIncome.Text = txtSITotInc.Text;
			txtSplRateTax.Text = txtSITAXTotal.Text;
		}

		
		private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int intExp;
			// Total advance tax sums column 4 over all non-empty rows, regardless of row type.
			txtTotalAdvanceTax.Text = "";
			var loopTo = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
			for (intExp = 0; intExp <= loopTo; intExp++)
			{
				txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[intExp, 4].Value)));
			}
			// With auto-calculation on, rows whose column 0 text is exactly "Advance Tax" go to
			// advance tax paid and all other rows go to self-assessment; e.g. 50000 advance and
			// 10000 self-assessment give 50000, 10000 and a total of 60000.
			if (blnAutoCalculate)
			{
				// Both boxes are reset to 0 first so the loop rebuilds them rather than adding
				// onto old sums.
				txtAdvTaxPaid.Text = Conversions.ToString(0);
				txtSATaxPaid.Text = Conversions.ToString(0);
				var loopTo1 = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
				for (intExp = 0; intExp <= loopTo1; intExp++)
				{
					if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[intExp, 0].Text, "Advance Tax", false) == 0)
					{
						txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[intExp, 4].Value)));
					}
					else
					{
						txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[intExp, 4].Value)));
					}
				}
			}
		}
	}
}
