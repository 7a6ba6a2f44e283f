/*
 * Event handlers for a Windows Forms tax form that keep derived totals in text boxes and FarPoint
 * Spread sheets in step with what the user edits. Each handler reads the current text or cell
 * values through Conversion.Val, which turns blank or non-numeric text into 0, and writes a
 * recomputed figure. Writing a text box's Text can raise that box's own TextChanged handler, so
 * edits cascade, for example surcharge to cess to gross tax liability, and total house property to
 * house property income to the set-off sheet. Sheet totals are re-summed over all non-empty rows
 * on each change rather than adjusted incrementally. Several grids share one combo close-up step
 * that splits a "code - description" pick into two columns.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        // Event Handlers

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of (tax payable on rebate + total surcharge), rounded to 2 decimals and
            // then to a whole number. Checked int conversion throws on overflow. Math.Round rounds
            // halves to even. Example: 12,345 + 1,000 = 13,345, times 0.04 = 533.8, giving 534.
            this.txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(Math.Round(Conversion.Val(Conversion.Val(Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text)) * 0.04d), 2))));
            // Reads the cess just written, so the gross equals tax + surcharge + the rounded cess.
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            // Same sum as the surcharge handler, so a cess typed in directly also refreshes the
            // gross liability.
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPybleOnRebate.Text) + Conversion.Val(this.txtTotSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            // Re-adds all seven special-rate income boxes on every lottery change, so the total
            // reflects the latest value of each one.
            this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtWinningonlinegame.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOSPFIncome.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.txtDTAA.Text));
        }

        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // A negative house property figure shows as 0 here, and its size moves to the set-off
            // sheet as a loss. IIf evaluates both branches before choosing one.
            this.txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text)));
            if (Conversion.Val(this.txtHousePropIncome.Text) < 0.0)
            {
                // Stores the loss as a positive amount: -5000 becomes 5000 in row 0, column 2.
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(-Conversion.Val(this.txtHousePropIncome.Text)));
            }
            else
            {
                // Clearing on a non-negative figure stops an earlier loss from staying on the
                // set-off sheet.
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = "";
            }
        }

        private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
        {
            // Salary is clamped at 0. Unlike house property, a negative salary is not carried to
            // the set-off sheet as a loss.
            this.txtSalIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtSalaryIncome.Text) < 0.0, 0, Conversion.Val(this.txtSalaryIncome.Text)));
            // Stored as a numeric Value rather than Text, so the sheet treats it as a number.
            this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtSalaryIncome.Text) < 0.0, 0, Conversion.Val(this.txtSalaryIncome.Text)));
        }

        private void sprCurrYearSetoff_Change(object sender, ChangeEventArgs e)
        {
            // Copies column 4 of current-year rows 1 to 11 into column 1 of brought-forward rows 0
            // to 10, shifting each row up by one.
            int I = 1;
            do
            {
                this.sprSetoffBfLosses_Sheet1.Cells[I - 1, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[I, 4].Value)));
                I = checked(I + 1);
            }
            while (I <= 11);

            // Row 13, column 2 = row 0 minus row 12 in column 2, on the raw cell values. Example:
            // a loss of 5000 with 2000 set off leaves 3000.
            this.sprCurrYearSetoff_Sheet1.Cells[13, 2].Value = Operators.SubtractObject(this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value, this.sprCurrYearSetoff_Sheet1.Cells[12, 2].Value);

            // Binary, case-sensitive comparison, so only the exact text "Yes" selects the new
            // regime and zeroes the remainder.
            if (Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[13, 2].Value = 0;
            }
            // Current-year losses = the two set-off totals in row 12, columns 2 and 3.
            this.txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[12, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[12, 3].Value)));

        }

        private void sprITR2SchdFSI_Change(object sender, ChangeEventArgs e)
        {
            // Only the edited row is recalculated. Column 7 gets the smaller of columns 5 and 6:
            // 800 against 500 gives 500. Equal values take the else branch and give the same
            // number.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)))
            {
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
            }
            else
            {
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value));
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val;
            // A picked entry such as "91 - Name" is split at the hyphen into code (column 0) and
            // text (column 1). Only pieces 0 and 1 are kept, so text after a second hyphen is
            // dropped. Entries without a hyphen are left as they are.
            if (this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
        {
            // Totals are reset before re-summing. The "not applicable" total starts blank, which
            // Val reads as 0, so all totals begin at zero.
            this.txtTotTaxOnFSI.Text = Conversions.ToString(0);
            this.txtTxReliefUS90A.Text = Conversions.ToString(0);
            this.txtTotIncDTAAppl.Text = Conversions.ToString(0);
            this.txtTotIncDTANotAppl.Text = "";

            // With no non-empty rows the loop does not run, and the totals stay at their reset
            // values.
            for (int i = 0; i <= checked(this.sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
            {
                // AddObject adds the cell's raw Value to the running double through late binding.
                this.txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtTotTaxOnFSI.Text), this.sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                this.txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtTxReliefUS90A.Text), this.sprITR2SchdTR_Sheet1.Cells[i, 4].Value));

                // Column 5 decides where column 4's relief goes: "90" or "90A" adds to the
                // applicable total, "91" to the not-applicable total, and any other code to
                // neither. Both comparisons run because | does not short-circuit.
                if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    this.txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                }
                else if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    this.txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                }
            }
        }

        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // House property income = total + pass-through income. Writing it raises
            // txtHousePropIncome_TextChanged, which clamps the value and updates the set-off
            // sheet.
            this.txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtHPPassInc.Text));
        }

        private void sprSalary_Change(object sender, ChangeEventArgs e)
        {
            // Reset so that summing every row below gives a fresh total instead of adding onto the
            // previous one.
            this.txtTotalGrossSalary.Text = Conversions.ToString(0);
            for (int intRowCnt = 0; intRowCnt <= checked(this.sprSalary_Sheet1.NonEmptyRowCount - 1); intRowCnt = checked(intRowCnt + 1))
            {
                // Row gross in column 12 = columns 2 + 4 + 6 + 8 + 10 + 11. Example: 500000 +
                // 20000 + 0 + 0 + 5000 + 0 = 525000.
                this.sprSalary_Sheet1.Cells[intRowCnt, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 11].Value));
                this.txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(this.txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSalary_Sheet1.Cells[intRowCnt, 12].Value)));
            }
        }

        private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
        {
            // The set-off total is taken from row 11, column 2 of the brought-forward sheet.
            this.txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[11, 2].Value)));

            // A short counter, so a sheet with more than 32767 non-empty rows would overflow and
            // throw. Rows are matched by exact label text in column 0, so a label whose wording
            // differs gets no update.
            for (short x = 0; x <= checked((short)(this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)); x = checked((short)(x + 1)))
            {
                if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[x, 0].Text, "111A (STCG on shares where STT paid)", false) == 0)
                {
                    // Short-term gain under 111A gets the figure in row 2, column 3.
                    this.sprIncChargebleIT3_Sheet1.Cells[x, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[2, 3].Value)));
                }
                if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[x, 0].Text, "112 (LTCG on others)", false) == 0)
                {
                    // Long-term gain under 112 gets the figure in row 7, column 3.
                    this.sprIncChargebleIT3_Sheet1.Cells[x, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[7, 3].Value)));
                }
            }

        }

        private void cboYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            // An index of -1 means nothing is selected, and the schedule is left untouched.
            if (this.cboSch5A.SelectedIndex != -1)
            {
                if (Operators.CompareString(this.cboSch5A.Text, "Yes", false) == 0)
                {
                    this.sprITR2Sch5A.Enabled = true;
                    // Enables the grid and puts the cursor in the first input cell.
                    this.sprITR2Sch5A_Sheet1.SetActiveCell(0, 2);
                }
                else
                {
                    // If the first input cell has data, the user is asked before clearing.
                    // Answering No keeps the data and leaves the grid enabled.
                    if (Operators.CompareString(this.sprITR2Sch5A_Sheet1.Cells[0, 2].Text, "", false) != 0)
                    {
                        if (Interaction.MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                        {
                            // Clears data from column 2 onward in rows 0 to 1 and in rows from 3
                            // onward. Row 2 is outside both ranges and is kept.
                            this.sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, this.sprITR2Sch5A_Sheet1.ColumnCount, true);
                            this.sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(this.sprITR2Sch5A_Sheet1.RowCount - 2), this.sprITR2Sch5A_Sheet1.ColumnCount, true);
                            this.sprITR2Sch5A.Enabled = false;
                        }
                    }
                    else
                    {
                        // With nothing entered, the same clear and disable happen without a
                        // prompt.
                        this.sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, this.sprITR2Sch5A_Sheet1.ColumnCount, true);
                        this.sprITR2Sch5A_Sheet1.ClearRange(3, 2, checked(this.sprITR2Sch5A_Sheet1.RowCount - 2), this.sprITR2Sch5A_Sheet1.ColumnCount, true);
                        this.sprITR2Sch5A.Enabled = false;
                    }
                }
            }
        }

        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val;
            if (this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FA2 grid.
            string val;
            if (this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FA3 grid.
            string val;
            if (this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FA4 grid.
            string val;
            if (this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FAB grid.
            string val;
            if (this.sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FAC grid.
            string val;
            if (this.sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FAD grid.
            string val;
            if (this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the FAF grid.
            string val;
            if (this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // The same hyphen split, for the tax-relief grid. The change handler then reads the
            // resulting codes in column 5.
            string val;
            if (this.sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-") == true)
            {
                val = this.sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
        {
            // When the cursor moves forward past the last cell, a row is appended so entry can
            // continue.
            if (e.AdvanceNext == true)
            {
                this.sprITR2CoOwnerProp_Sheet1.RowCount += 1;
            }
        }

        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            // Moving forward past the edge adds a column here rather than a row, because each
            // property takes its own column.
            if (e.AdvanceNext == true)
            {
                this.HPAdvanceNext();
            }
        }

        private void HPAdvanceNext()
        {
            // The new column copies its width and header font from the column before it.
            checked { this.sprHouseProperty_Sheet1.ColumnCount += 1; }
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
            // The header label is the new column count minus 1: after growing from 3 to 4 columns
            // the label reads "3".
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(this.sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble("1"));
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
            // Font, cell type and formula are copied from the previous column only for non-empty
            // rows. Rows beyond NonEmptyRowCount get the default formatting.
            for (int z = 0; z <= checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1); z = checked(z + 1))
            {
                this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Font = this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
                this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
                this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = this.sprHouseProperty_Sheet1.Cells[z, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
            }
        }
    }
}
