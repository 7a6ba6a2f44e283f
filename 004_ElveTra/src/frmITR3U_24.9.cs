/*
 * Recomputes the derived figures of an income-tax return form whenever an input box or spreadsheet
 * changes. Each handler reads other boxes with Conversion.Val, which reads empty or non-numeric
 * text as 0, and writes its result into another box. Writing that box raises its own TextChanged,
 * so results flow down chains such as tax payable, then tax after rebate, then cess, then gross
 * liability. House-property columns are worked out row by row and then totalled across all
 * columns. Salary and house-property income feed the current-year set-off sheet, whose last column
 * is copied into the brought-forward losses sheet. The blnNewTaxRegime flag and
 * TPITRMod1.dblExemptionSlab are shared with the rest of the class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
public partial class frmITR3U_24 : Form
{
	/// <summary>
	/// Writes the sum of the two Chapter VI-A parts into the total deduction box, which raises its
	/// own handler and refreshes the aggregate income.
	/// </summary>
	private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
	{
		txtDeductionChapVIA.Text = Conversions.ToString(unchecked(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text)));
	}

	/// <summary>
	/// Lets the unused basic exemption reduce special-rate income. With balance 350000, special
	/// income 100000 and slab 300000, num3 = 300000 - 250000 = 50000, so 50000 is shown. When
	/// normal income already uses the whole slab, num3 ≤ 0 and the special income passes through
	/// unchanged.
	/// </summary>
	private void txtSplIncome_TextChanged(object sender, EventArgs e)
	{
		if (blnNewTaxRegime)
		{
			TPITRMod1.dblExemptionSlab = 300000.0;
		}
		// The checked casts throw OverflowException if a rounded value falls outside the long
		// range.
		long num = checked((long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text)));
		long num2 = checked((long)Math.Round(Conversion.Val(txtSplIncome.Text)));
		long num3 = checked((long)Math.Round(TPITRMod1.dblExemptionSlab - (double)(num - num2)));
		if (num3 > 0)
		{
			txtSchSITotalIncome.Text = Conversions.ToString(checked(num2 - num3));
		}
		else
		{
			txtSchSITotalIncome.Text = Conversions.ToString(num2);
		}
	}

	/// <summary>
	/// Balance total income is gross income minus the 10A and Chapter VI-A deductions, floored at 0
	/// when the deductions exceed the income.
	/// </summary>
	private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0.0)
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(0);
		}
		else
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
		}
	}

	private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
	{
		// Rounds the balance first, so the aggregate tests below and the schedule cell use the
		// rounded figure.
		txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
		// A negative special income is clamped to 0 before it is subtracted from the balance.
		if (Conversion.Val(txtSchSITotalIncome.Text) < 0.0)
		{
			txtSchSITotalIncome.Text = Conversions.ToString(0);
		}
		if (blnNewTaxRegime)
		{
			TPITRMod1.dblExemptionSlab = 300000.0;
		}
		// Example with slab 300000: balance 500000, special 50000 and agricultural 10000 pass the
		// third test (450000 > 300000, agri > 0) and give 460000. If balance minus special is at
		// or below the slab, the result is 0 even with agricultural income present.
		if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0.0)
		{
			txtAggregateIncome.Text = Conversions.ToString(0);
		}
		else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0.0)
		{
			txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
		}
		else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0.0)
		{
			txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
		}
		else
		{
			txtAggregateIncome.Text = Conversions.ToString(0);
		}
		// Ordinal, case-sensitive match. Only the exact text "No" copies the balance into the
		// schedule cell; any other text writes 0.
		if (Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
		{
			sprSCHAMT_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBalanceTotalIncome.Text);
		}
		else
		{
			sprSCHAMT_Sheet1.Cells[0, 3].Value = 0;
		}
		// Calls the schedule handler directly with no sender or event data, so the schedule is
		// recalculated from the new cell value straight away.
		sprSCHAMT_Change(null, null);
	}

	/// <summary>
	/// Sums the three short-term capital gains boxes into the total.
	/// </summary>
	private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
	{
		txtTotalSTCG.Text = Conversions.ToString(unchecked(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text)));
	}

	/// <summary>
	/// Sums the 10Per and 20Per long-term boxes into txtLTCG.
	/// </summary>
	private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
	{
		txtLTCG.Text = Conversions.ToString(unchecked(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG20Per.Text)));
	}

	/// <summary>
	/// Education cess is 4% of income plus surcharge, rounded and cast to int. With 100000 and
	/// 10000 the cess is 4400 and the tax is 114400.
	/// </summary>
	private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
	{
		txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val(unchecked(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text))) * 0.04)));
		// The tax is recomputed here after the cess is set, so it reflects the new cess whatever
		// order the handlers fire in.
		txtdeemedTax.Text = Conversions.ToString(unchecked(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text)));
	}

	/// <summary>
	/// Uses the same cess and total formula as txtdeemedIncome_TextChanged, so a change to either
	/// input gives the same result.
	/// </summary>
	private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
	{
		txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val(unchecked(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text))) * 0.04)));
		txtdeemedTax.Text = Conversions.ToString(unchecked(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text)));
	}

	private void txtdeemedEducation_TextChanged(object sender, EventArgs e)
	{
		txtdeemedTax.Text = Conversions.ToString(unchecked(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text)));
	}

	/// <summary>
	/// Tax payable is normal plus special-rate tax minus rebate, shown as 0 when that total is not
	/// positive.
	/// </summary>
	private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(unchecked(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text))) > 0.0)
		{
			txtTaxPayableOnTotalIncome.Text = Conversions.ToString(unchecked(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)));
		}
		else
		{
			txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
		}
	}

	/// <summary>
	/// Unlike the neighbouring handlers, this difference is not floored, so it is negative when the
	/// 87A rebate exceeds the tax.
	/// </summary>
	private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
	{
		txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
	}

	private void txtRebate87A_TextChanged(object sender, EventArgs e)
	{
		txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
	}

	/// <summary>
	/// Cess is 4% of tax after rebate plus surcharge. Math.Round rounds halves to even by default,
	/// so 1562.5 gives 1562. With tax 12000 and no surcharge the cess is 480 and the gross
	/// liability is 12480.
	/// </summary>
	private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
	{
		txtEduCess.Text = Conversions.ToString(unchecked(Math.Round((Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04)));
		txtGrossTaxLiability.Text = Conversions.ToString(unchecked(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text)));
	}

	private void txtEduCess_TextChanged(object sender, EventArgs e)
	{
		txtGrossTaxLiability.Text = Conversions.ToString(unchecked(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text)));
	}

	/// <summary>
	/// Subtracts tax already paid under 115JD, with the result floored at 0.
	/// </summary>
	private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(unchecked(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text))) < 0.0)
		{
			txtTaxPayable115JD.Text = Conversions.ToString(0);
		}
		else
		{
			txtTaxPayable115JD.Text = Conversions.ToString(unchecked(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)));
		}
	}

	/// <summary>
	/// Total relief is the sum of the three relief boxes.
	/// </summary>
	private void txtRelief89_TextChanged(object sender, EventArgs e)
	{
		txtTotalRelief.Text = Conversions.ToString(unchecked(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text)));
	}

	/// <summary>
	/// Net liability is the 115JD figure minus total relief, floored at 0.
	/// </summary>
	private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(unchecked(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text))) < 0.0)
		{
			txtNetTaxLiability.Text = Conversions.ToString(0);
		}
		else
		{
			txtNetTaxLiability.Text = Conversions.ToString(unchecked(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)));
		}
	}

	/// <summary>
	/// Total interest is the sum of the four interest boxes.
	/// </summary>
	private void txtInt234A_TextChanged(object sender, EventArgs e)
	{
		txtTotalInterest.Text = Conversions.ToString(unchecked(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text)));
	}

	/// <summary>
	/// Aggregate liability is net tax plus interest, with no flooring.
	/// </summary>
	private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
	{
		txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
	}

	/// <summary>
	/// Total taxes paid is advance tax plus TDS, TCS and self-assessment tax.
	/// </summary>
	private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
	{
		txtTotalTaxesPaid.Text = Conversions.ToString(unchecked(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text)));
	}

	/// <summary>
	/// Column 0 is never recalculated. For other columns the calculation runs first, and then a
	/// row-4 value of "False" resets the row-5 factor to 1.
	/// </summary>
	private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
	{
		if (e.Column > 0)
		{
			HPCalculation(checked((short)e.Column));
		}
		if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", TextCompare: false))
		{
			sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
		}
	}

	/// <summary>
	/// Works through one house-property column using fixed rows, then rebuilds every column total.
	/// Example with row 4 not "True": row 9 200000, row 10 0, row 11 10000 give row 12 10000 and
	/// row 13 190000. Row 14 is 190000, row 15 (30%) is 57000, row 16 50000 gives row 17 107000,
	/// and row 18 0 gives row 19 83000.
	/// </summary>
	private void HPCalculation(short intCol)
	{
		double num = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
		double num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
		double num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
		double num4 = num2 + num3;
		sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = num4;
		sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = num - num4;
		// Row 13 is floored at 0 before the row-14 and row-15 figures are derived from it.
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0.0)
		{
			sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = 0;
		}
		// Only when row 4 holds "True" is row 13 scaled by the row-5 factor.
		if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value, "True", TextCompare: false))
		{
			sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value))));
		}
		else
		{
			sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value))));
		}
		// The 30% figure is written only for a positive row 14, so a zero or negative row 14 gets
		// no 30% amount.
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0.0)
		{
			sprHouseProperty_Sheet1.Cells[15, (int)intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3));
		}
		else
		{
			sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = 0;
		}
		sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text = Conversions.ToString(unchecked(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, (int)intCol].Value))));
		sprHouseProperty_Sheet1.Cells[19, (int)intCol].Text = Conversions.ToString(unchecked(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, (int)intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, (int)intCol].Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, (int)intCol].Value))));
		// The totals are cleared first because each one below adds to its own current text, and
		// Val of "" is 0. Without clearing, every recalculation would add on top of the old
		// totals.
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
		// Totals cover columns 1 to NonEmptyColumnCount - 1, leaving out column 0 just as the
		// change handler does.
		int num5 = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
		for (int i = 1; i <= num5; i = checked(i + 1))
		{
			txtTotalAnnualLetableValue.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value))));
			txtRentUnrealised.Text = Conversions.ToString(unchecked(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value))));
			txtTaxesPaidToLA.Text = Conversions.ToString(unchecked(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value))));
			txtTotalBPlusC.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, i].Value))));
			txtTotalBalance.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, i].Value))));
			txTownedPropertyValue.Text = Conversions.ToString(unchecked(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, i].Value)))));
			txtTotal30Perct.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Text)));
			txtTotalInterestPayable.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value))));
			txtTotalHPIncome.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Text)));
			txtTotalHousePropIncome.Text = Conversions.ToString(unchecked(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, i].Value)))));
		}
	}

	/// <summary>
	/// A negative income is entered as a positive loss in cell [0,2] with the income cell [2,1] set
	/// to 0. A non-negative income goes into [2,1] and clears the loss.
	/// </summary>
	private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
	{
		txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
		if (Conversion.Val(txtHousePropIncome.Text) < 0.0)
		{
			sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(unchecked(-Conversion.Val(txtHousePropIncome.Text)));
			sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
		}
		else
		{
			sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
			sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = txtHousePropIncome.Text;
		}
		// Copies 13 values: rows 1 to 13 of the set-off sheet's last column go into rows 0 to 12,
		// column 1, of the brought-forward losses sheet.
		int num = 0;
		do
		{
			sprSetoffBfLosses_Sheet1.Cells[num, 1].Value = checked(sprCurrYearSetoff_Sheet1.Cells[num + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1]).Text;
			num = checked(num + 1);
		}
		while (num <= 12);
	}

	/// <summary>
	/// Puts salary into the set-off sheet, then copies the same 13 rows into the losses sheet,
	/// writing Text where the house-property handler writes Value.
	/// </summary>
	private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
	{
		txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalaryIncome.Text));
		sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtSalaryIncome.Text);
		int num = 0;
		do
		{
			sprSetoffBfLosses_Sheet1.Cells[num, 1].Text = checked(sprCurrYearSetoff_Sheet1.Cells[num + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1]).Text;
			num = checked(num + 1);
		}
		while (num <= 12);
	}

	/// <summary>
	/// Row 96 is row 94 minus row 95. It is floored at 0 only when row 94 is positive. When row 94
	/// is 0 or less the raw difference stays, so 0 - 5000 gives -5000.
	/// </summary>
	private void sprLTCG_Change(object sender, ChangeEventArgs e)
	{
		if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) > 0.0)
		{
			checked
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value)) >= Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)))
				{
					sprLTCG_Sheet1.Cells[96, 4].Value = 0;
				}
				else
				{
					sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
				}
			}
		}
		else
		{
			sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
		}
		// The capital-gains totals are refreshed after row 96 is updated, so they use the new
		// value.
		CalculateTotalCG();
	}

	private void sprSTCG_Change(object sender, ChangeEventArgs e)
	{
		CalculateTotalCG();
	}

	private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
	{
	}

	/// <summary>
	/// Shows the wait cursor while the acknowledgement preview is built, then restores the default
	/// cursor.
	/// </summary>
	private void PicNonEReturnAckno_Click(object sender, EventArgs e)
	{
		Cursor = Cursors.WaitCursor;
		AcknowledgementPreview();
		Cursor = Cursors.Default;
	}

	/// <summary>
	/// Sums column 1 over rows 0 to NonEmptyRowCount - 1 of the given sheet, but writes the result
	/// into the target cell of sprLTCG_Sheet1. A sum of 0, including entries that cancel out, shows
	/// a "Details" button with value 0. Entries of 2500 and 1500 give a button captioned "4000"
	/// with value 4000.
	/// </summary>
	private void SetTotalDeduction(ref SheetView Spread, int RowToSet, int ColToSet)
	{
		ButtonCellType buttonCellType = new ButtonCellType();
		double num = 0.0;
		int num2 = checked(Spread.NonEmptyRowCount - 1);
		for (int i = 0; i <= num2; i = checked(i + 1))
		{
			num += Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[i, 1].Value));
		}
		if (num == 0.0)
		{
			buttonCellType.Text = "Details";
			sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonCellType;
			sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = 0;
			return;
		}
		buttonCellType.Text = Conversions.ToString(num);
		sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonCellType;
		sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = num;
	}

	/// <summary>
	/// The brought-forward set-off total adds row 15 of columns 2 to 4.
	/// </summary>
	private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
	{
		txtBfLossesSetOff.Text = Conversions.ToString(unchecked(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[15, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[15, 4].Value))));
		// The row count is narrowed to short under checked, so more than 32768 non-empty rows
		// would throw OverflowException. With no rows, num is -1 and the loop is skipped.
		short num = checked((short)unchecked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1));
		for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked(num2 + 1)))
		{
			// Rows are found by exact, case-sensitive label text. A label that differs in any way
			// leaves its amount unchanged.
			if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[num2, 0].Text, "111A (STCG on shares where STT paid)", TextCompare: false) == 0)
			{
				sprIncChargebleIT3_Sheet1.Cells[num2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 5].Value)));
			}
			if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[num2, 0].Text, "112 (LTCG on others)", TextCompare: false) == 0)
			{
				sprIncChargebleIT3_Sheet1.Cells[num2, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[10, 5].Value)));
			}
		}
	}
}
}
