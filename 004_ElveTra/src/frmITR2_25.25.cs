/*
 * Event handlers for an income-tax return form keep derived totals in step as the user edits text
 * boxes and FarPoint spread grids. Edits to tax, surcharge and cess recompute the cess and the
 * gross liability. Income boxes clamp negative values to zero and post losses into the
 * current-year set-off grid. That grid's change handler copies its figures into the
 * brought-forward loss grid, whose handler feeds rows of the special-rate income grid. Several
 * combo close-up handlers split a "code - name" country pick into two cells, HRA figures are
 * loaded from the database, and the house-property grid grows one column at a time.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.Data;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Only runs under the old regime. It fills column 1 of the HRA grid from the first
		/// matching database row for this assessee and assessment year.
		/// </summary>
		private void HRACalculation()
		{
			if (!blnNewTaxRegime) {
				// Single quotes in the year are doubled so it stays inside the quoted SQL literal.
				// The assessee number is concatenated as a bare number.
				TPITRMod1.strsql = "Select * from HRACalculation2025 where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
				DataTable dsHRACal = Connect.GetTable(TPITRMod1.strsql);
				// With no matching row the grid cells keep whatever they held before, because
				// nothing is cleared.
				if (dsHRACal.Rows.Count > 0) {
					// Rows 0 to 8 of column 1 are fixed slots, so the column names must stay in
					// this order to match the sheet layout.
					sprHRACalculation_Sheet1.Cells[0, 1].Text = dsHRACal.Rows[0]["HRAWorkPlace"].ToString();
					sprHRACalculation_Sheet1.Cells[1, 1].Text = dsHRACal.Rows[0]["ActualHRA"].ToString();
					sprHRACalculation_Sheet1.Cells[2, 1].Text = dsHRACal.Rows[0]["ActualRent"].ToString();
					sprHRACalculation_Sheet1.Cells[3, 1].Text = dsHRACal.Rows[0]["Salary17"].ToString();
					sprHRACalculation_Sheet1.Cells[4, 1].Text = dsHRACal.Rows[0]["BasicSalaly"].ToString();
					sprHRACalculation_Sheet1.Cells[5, 1].Text = dsHRACal.Rows[0]["DearnessAllowance"].ToString();
					sprHRACalculation_Sheet1.Cells[6, 1].Text = dsHRACal.Rows[0]["Salary10"].ToString();
					sprHRACalculation_Sheet1.Cells[7, 1].Text = dsHRACal.Rows[0]["Salary4050"].ToString();
					sprHRACalculation_Sheet1.Cells[8, 1].Text = dsHRACal.Rows[0]["EligibleHRA"].ToString();
				}
			}
		}

		/// <summary>
		/// Cess is 4% of tax after rebate plus surcharge. It is rounded to two decimals, then to a
		/// whole number using Math.Round's default to-even rule, and the int cast throws on
		/// overflow. For example, tax 10000 and surcharge 1000 give 11000 * 0.04 = 440, so cess is
		/// 440 and gross liability is 11440.
		/// </summary>
		private void txtTaxPybleOnRebate_TextChanged(object sender, System.EventArgs e)
		{
			txtEduCess.Text = Convert.ToString(checked((int)Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04, 2))));
			// Gross liability reads txtEduCess after it has been rewritten above, so it uses the
			// fresh cess.
			txtGrossTaxLiability.Text = Convert.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		/// <summary>
		/// Repeats the cess and gross calculation so both figures are right whichever of the two
		/// inputs was edited. The surcharge itself is read from txtTotSurcharge.
		/// </summary>
		private void txtSurcharge_TextChanged(object sender, System.EventArgs e)
		{
			txtEduCess.Text = Convert.ToString(checked((int)Math.Round(Math.Round(Conversion.Val(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04, 2))));
			txtGrossTaxLiability.Text = Convert.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		/// <summary>
		/// Recomputes only the gross, so a hand-typed cess is kept rather than recalculated.
		/// </summary>
		private void txtEduCess_TextChanged(object sender, System.EventArgs e)
		{
			txtGrossTaxLiability.Text = Convert.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		/// <summary>
		/// Sums the seven special-rate income boxes. Conversion.Val reads an empty or non-numeric
		/// box as 0. The DTAA amount is also mirrored into row 14, column 1 of the set-off grid.
		/// </summary>
		private void txtWinningFromLotteries_TextChanged(object sender, System.EventArgs e)
		{
			txtOSTotSI.Text = Convert.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningonlinegame.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOSPFIncome.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtDTAA.Text));
			sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtDTAA.Text);
		}

		/// <summary>
		/// A negative house-property figure is shown as 0 in txtHPIncome, and its size goes into
		/// the loss column of set-off row 0. For example, -2500 gives 0 and "2500". A zero or
		/// positive figure blanks that loss cell.
		/// </summary>
		private void txtHousePropIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtHPIncome.Text = Convert.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0, 0, Conversion.Val(txtHousePropIncome.Text)));
			if (Conversion.Val(txtHousePropIncome.Text) < 0) {
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Convert.ToString(Conversion.Val(-Conversion.Val(txtHousePropIncome.Text)));
			} else {
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = "";
			}
		}

		/// <summary>
		/// Salary is clamped at zero both in txtSalIncome and in set-off row 1, column 1. Unlike
		/// house property, no loss amount is recorded for a negative value.
		/// </summary>
		private void txtSalaryIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtSalIncome.Text = Convert.ToString(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0, 0, Conversion.Val(txtSalaryIncome.Text)));
			sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtSalaryIncome.Text) < 0, 0, Conversion.Val(txtSalaryIncome.Text)));
		}

		/// <summary>
		/// Rows 1 to 14 of column 4 in the current-year grid are copied into rows 0 to 13 of column
		/// 1 in the brought-forward grid, one row up. The carried-forward figure is then set, and
		/// the total current-year loss is summed.
		/// </summary>
		private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int i = 1;
			do {
				sprSetoffBfLosses_Sheet1.Cells[i - 1, 1].Text = Convert.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value)));
				i = checked(i + 1);
			}
			while (i <= 14);
			// Row 16, column 2 becomes the house-property loss in row 0 less the amount in row 15.
			// The late-bound SubtractObject works on the raw cell values.
			sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = Operators.SubtractObject(sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, sprCurrYearSetoff_Sheet1.Cells[15, 2].Value);
			// The comparison is case-sensitive, so only the exact text "Yes" zeroes row 16.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0) {
				sprCurrYearSetoff_Sheet1.Cells[16, 2].Value = 0;
			}
			// Current-year losses are row 15, column 2 plus row 15, column 3, with empty cells
			// read as 0.
			txtLossesOfCurrentYear.Text = Convert.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[15, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[15, 3].Value)));
		}

		/// <summary>
		/// Column 7 of the edited row gets the smaller of columns 5 and 6. For example, 8000 and
		/// 5000 give 5000; when they are equal, column 5's value is used.
		/// </summary>
		private void sprITR2SchdFSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value))) {
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
			} else {
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value));
			}
		}

		/// <summary>
		/// When the picked entry contains a dash, the text before the first dash goes to column 0
		/// and the text between the first and second dash goes to column 1, both trimmed. For
		/// example, "12 - Alpha" gives "12" and "Alpha", and any text after a second dash is
		/// dropped.
		/// </summary>
		private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Totals are reset, then rebuilt from every row up to NonEmptyRowCount. Column 3 adds to
		/// tax on foreign income and column 4 adds to relief. Column 4 is also split by the section
		/// code in column 5: "90" or "90A" go to the applicable total and "91" to the other.
		/// </summary>
		private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotTaxOnFSI.Text = Convert.ToString(0);
			txtTxReliefUS90A.Text = Convert.ToString(0);
			txtTotIncDTAAppl.Text = Convert.ToString(0);
			// This total starts as empty text rather than 0. Val reads it as 0 on the first
			// addition, but it stays blank when no row has code "91".
			txtTotIncDTANotAppl.Text = "";
			int LastRow = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
			for (int r = 0; r <= LastRow; r = checked(r + 1)) {
				txtTotTaxOnFSI.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[r, 3].Value));
				txtTxReliefUS90A.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[r, 4].Value));
				// The non-short-circuit | evaluates both exact, case-sensitive comparisons before
				// testing.
				if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[r, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[r, 5].Text, "90A", false) == 0) {
					txtTotIncDTAAppl.Text = Convert.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[r, 4].Value)));
				} else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[r, 5].Text, "91", false) == 0) {
					txtTotIncDTANotAppl.Text = Convert.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[r, 4].Value)));
				}
			}

		}

		/// <summary>
		/// House-property income is the property total plus pass-through income. The result is
		/// written into the box that txtHousePropIncome_TextChanged reads.
		/// </summary>
		private void txtTotalHousePropIncome_TextChanged(object sender, System.EventArgs e)
		{
			txtHousePropIncome.Text = Convert.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
		}

		/// <summary>
		/// For each row up to NonEmptyRowCount, column 12 is set to the sum of columns 2, 4, 6, 8,
		/// 10 and 11, and that sum is added to the gross salary total. For example, 100, 0, 20, 0,
		/// 0 and 5 give 125.
		/// </summary>
		private void sprSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalGrossSalary.Text = Convert.ToString(0);
			int LastRow = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
			for (int r = 0; r <= LastRow; r = checked(r + 1)) {
				sprSalary_Sheet1.Cells[r, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 11].Value));
				txtTotalGrossSalary.Text = Convert.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[r, 12].Value)));
			}
		}

		/// <summary>
		/// The set-off total is read from row 14, column 2 of the brought-forward grid. Two
		/// special-rate rows are then matched by exact label text and filled from that grid.
		/// </summary>
		private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtBfLossesSetOff.Text = Convert.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[14, 2].Value)));
			// The row count is narrowed to Int16, so more than 32767 non-empty rows would throw.
			int LastRow = checked(Convert.ToInt16(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1));
			for (short r = 0; r <= LastRow; r = checked((short)unchecked(r + 1))) {
				// Labels must match character for character, including case and spacing. Otherwise
				// column 4 of that row is left unchanged.
				if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[r, 0].Text, "111A (STCG on shares where STT paid)", false) == 0) {
					sprIncChargebleIT3_Sheet1.Cells[r, 4].Text = Convert.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value)));
				}
				if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[r, 0].Text, "112 (LTCG on others)", false) == 0) {
					sprIncChargebleIT3_Sheet1.Cells[r, 4].Text = Convert.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value)));
				}
			}
		}

		/// <summary>
		/// Nothing happens while no item is selected. "Yes" enables the Schedule 5A grid and moves
		/// the cursor to row 0, column 2.
		/// </summary>
		private void cboYesNo_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (cboSch5A.SelectedIndex != -1) {
				if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0) {
					sprITR2Sch5A.Enabled = true;
					sprITR2Sch5A_Sheet1.SetActiveCell(0, 2);
				} else {
					// When row 0, column 2 holds data, the user must confirm before clearing.
					// Answering No leaves the grid enabled and filled.
					if (Operators.CompareString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text, "", false) != 0) {
						if (Interaction.MsgBox("Do you want to clear the details of Schedule 5A", Constants.vbYesNo) == MsgBoxResult.Yes) {
							// Clears data only (the last argument is true) in rows 0 and 1, then
							// from row 3 down, starting at column 2. Row 2 is left untouched and
							// formatting is kept.
							sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
							sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
							sprITR2Sch5A.Enabled = false;
						}
					} else {
						// With nothing entered there is no prompt; the same two ranges are cleared
						// and the grid is disabled.
						sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, true);
						sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(sprITR2Sch5A_Sheet1.RowCount - 2), sprITR2Sch5A_Sheet1.ColumnCount, true);
						sprITR2Sch5A.Enabled = false;
					}
				}
			}
		}

		/// <summary>
		/// Applies the same "code - name" split as the FSI handler, on this grid.
		/// </summary>
		private void sprSchITR2FAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprSchITR2FA2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprSchITR2FA3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprSchITR2FA4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}
		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprITR2SchFAB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprITR2SchFAC_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprITR2SchFAD_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split, for this schedule grid.
		/// </summary>
		private void sprITR2SchFAF_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Applies the same country split on the tax-relief grid, so column 0 holds the bare code
		/// that its totals handler reads.
		/// </summary>
		private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string StrCountryNo = "";
			if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-")) {
				StrCountryNo = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(StrCountryNo, "-", -1, CompareMethod.Binary)[1]);
			}
		}
		/// <summary>
		/// Moving forward off the grid adds one empty row, so the co-owner list grows on demand.
		/// </summary>
		private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) {
				sprITR2CoOwnerProp_Sheet1.RowCount += 1;
			}
		}
		/// <summary>
		/// Forward movement adds a new property column rather than a row.
		/// </summary>
		private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) {
				HPAdvanceNext();
			}
		}
		/// <summary>
		/// Appends one column and clones the look and behaviour of the previous column into it, so
		/// the method needs at least two columns before it is called.
		/// </summary>
		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount = checked(sprHouseProperty_Sheet1.ColumnCount + 1);
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
			// The header label is the new column count minus 1. For example, growing to 4 columns
			// labels the new one "3".
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Convert.ToString(1)));
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
			int LastClm = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			// Only rows up to NonEmptyRowCount get the font, cell type and formula copied. Rows
			// below that stay at the sheet defaults.
			for (int r = 0; r <= LastClm; r = checked(r + 1)) {
				sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 1)].Font = sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
				sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
				sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = sprHouseProperty_Sheet1.Cells[r, checked(sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
			}
		}
	}
}
