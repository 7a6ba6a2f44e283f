/*
 * Event handlers on this form keep text-box totals in step with FarPoint Spread grids. Each of the
 * four donation grids (spr80GA to spr80GD) has its cash, other, total and eligible columns 7 to 10
 * summed into four text boxes for that section. Its EditChange handler first rebuilds column 9 of
 * the edited row from columns 7 and 8. The TextChanged handlers then add the four section boxes
 * into grand totals, so the text boxes act both as shared accumulators and as inputs to later
 * sums. Other handlers append rows when the grid is advanced forward, total the tax-deducted
 * grids, move between tabs, and split a combo selection across two cells.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {

        /// <summary>
        /// Rebuilds the section C totals from the whole grid on every cell change rather than
        /// adjusting by the changed cell, so edits, deletions and cleared cells all give a fresh
        /// sum; the body matches spr80GC_Change.
        /// </summary>
        private void spr80GC_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            // Resetting the four boxes to 0 first is required, because the loop reads each box
            // back as its running sum; without this, every event would add the grid onto the
            // previous total.
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            // Rows 0 to NonEmptyRowCount - 1 are visited, so blank rows between filled ones are
            // included; with no filled rows loopTo is -1 and the boxes stay at 0.
            short loopTo = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // Each pass reads the box back with Val, adds the cell value through late-bound VB
                // addition, and writes the result back as text; for column 7 values 100 and 50 the
                // box goes "0", "100", "150".
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 10].Value));
            }

        }

        /// <summary>
        /// Same rebuild as the section C handler, applied to the section D grid and its four boxes.
        /// </summary>
        private void spr80GD_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            short loopTo = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }



        /// <summary>
        /// Recomputes the grand total from all four section boxes instead of adding only the
        /// change, so the result is right whichever section changed; Val turns empty text into 0,
        /// e.g. A 100, B "", C 250, D 0 gives 350.
        /// </summary>
        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonat80G.Text = Conversions.ToString(Conversion.Val(txtAmtDonationD.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationA.Text));
        }

        /// <summary>
        /// Eligible-amount grand total, built the same way from the four section eligible boxes
        /// (column 10 sums).
        /// </summary>
        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotEligibleDonat80G.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        /// <summary>
        /// Grows the deduction grid by one row when the user advances forward past its end, so
        /// entry can go on without a separate add-row step.
        /// </summary>
        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance adds a row; moving backward leaves the row count unchanged.
            if ((e.AdvanceNext == true))
            {
                var _with1 = sprDeduction_Sheet1;
                _with1.RowCount = _with1.RowCount + 1;

            }
        }

        private void sprTaxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with2 = sprTaxPayment_Sheet1;
                _with2.RowCount = _with2.RowCount + 1;

            }
        }

        /// <summary>
        /// Stores this grid in the shared TPITRMod1.activeSpread field on mouse down, so later code
        /// that reads that field works on the grid the user last clicked.
        /// </summary>
        private void spr44ADBuss_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr44ADBuss;
        }

        /// <summary>
        /// Appends one row on a forward advance, as in the other Advance handlers, here for the
        /// salary TDS grid.
        /// </summary>
        private void sprTDSOnSalary_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with3 = sprTDSOnSalary_Sheet1;
                _with3.RowCount = _with3.RowCount + 1;

            }
        }

        private void sprTDSOnOthThanSal_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with4 = sprTDSOnOthThanSal_Sheet1;
                _with4.RowCount = _with4.RowCount + 1;

            }
        }

        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with5 = sprTCS_Sheet1;
                _with5.RowCount = _with5.RowCount + 1;

            }
        }

        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with6 = spr80GA_Sheet1;
                _with6.RowCount = _with6.RowCount + 1;

            }
        }

        /// <summary>
        /// Rebuilds the section A totals from columns 7 to 10 of every row up to the last non-empty
        /// one; column 9 holds the per-row sum kept by spr80GA_EditChange.
        /// </summary>
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 10].Value));
            }

        }

        /// <summary>
        /// Keeps column 9 of the edited row equal to column 7 plus column 8, e.g. cash 500 and
        /// other 1500 give 2000. Val makes an empty cell count as 0. Column 10 is not derived here.
        /// </summary>
        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with7 = spr80GB_Sheet1;
                _with7.RowCount = _with7.RowCount + 1;

            }
        }

        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with8 = spr80GC_Sheet1;
                _with8.RowCount = _with8.RowCount + 1;

            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with9 = spr80GD_Sheet1;
                _with9.RowCount = _with9.RowCount + 1;

            }
        }

        /// <summary>
        /// Sums column 3 of the salary TDS grid into txtTotTaxDeductedFrmSal, then adds
        /// txtTotAmtClaimed to give txtTDSPaid; e.g. rows 12000 and 3000 with 5000 claimed give
        /// 15000 and 20000.
        /// </summary>
        private void sprTDSOnSalary_Change(object sender, ChangeEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnSalary_Sheet1.Cells[i, 3].Value)));
            // txtTDSPaid uses whatever txtTotAmtClaimed holds at this moment; this handler does
            // not run again when that box changes.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text));
        }

        /// <summary>
        /// Refreshes only the column 3 total while a cell is being edited; txtTDSPaid is not
        /// touched here and catches up when the Change handler runs.
        /// </summary>
        private void sprTDSOnSalary_EditChange(object sender, EditorNotifyEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnSalary_Sheet1.Cells[i, 3].Value)));
        }

        /// <summary>
        /// Sets column 7 of the edited row to column 2 plus column 3 minus column 4, e.g. 1000 +
        /// 200 - 300 = 900; empty cells count as 0 through Val.
        /// </summary>
        private void sprTDSOnOthThanSal_EditChange(object sender, EditorNotifyEventArgs e)
        {
            sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 3].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 4].Value));
        }

        /// <summary>
        /// Rebuilds the TCS claimed total from column 4 of each row up to the last non-empty one,
        /// resetting to 0 first so the sum starts fresh.
        /// </summary>
        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
            txtTCSTotAmtClaimed.Text = Conversions.ToString(0);
            short loopTo = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value)));
        }

        /// <summary>
        /// Rebuilds the section B totals the same way as the other donation sections.
        /// </summary>
        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            int loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 10].Value));
            }

        }

        /// <summary>
        /// Keeps column 9 of the edited section B row equal to columns 7 plus 8, which
        /// spr80GB_Change then sums.
        /// </summary>
        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 8].Value));
        }

        /// <summary>
        /// Section C rebuild from Change; it duplicates the CellChanged handler, so either event
        /// leaves the same totals.
        /// </summary>
        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            int loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 10].Value));
            }

        }

        /// <summary>
        /// Keeps column 9 of the edited section C row equal to columns 7 plus 8.
        /// </summary>
        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 8].Value));
        }

        /// <summary>
        /// Rebuilds the section D totals; the cash box is txtCashDonationd, the same control the
        /// CellChanged handler writes.
        /// </summary>
        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            int loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }

        }

        /// <summary>
        /// Keeps column 9 of the edited section D row equal to columns 7 plus 8.
        /// </summary>
        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 8].Value));
        }

        /// <summary>
        /// Moves one tab back; on the first tab (index 0) nothing happens.
        /// </summary>
        private void btnPrev_Click(object sender, EventArgs e)
        {
            if ((TabControl1.SelectedIndex > 0))
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
            }
        }

        private void sprNatureOfBusiness_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext == true))
            {
                var _with10 = sprNatureOfBusiness_Sheet1;
                _with10.RowCount = _with10.RowCount + 1;

            }
        }

        /// <summary>
        /// After a combo choice, splits the cell text on "|": the third part goes back into column
        /// 0 and the second into column 2, e.g. "X | Y | Z" leaves "Z" in column 0 and "Y" in
        /// column 2.
        /// </summary>
        private void sprNatureOfBusiness_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val1 = sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text;
            // Text with no "|" is left alone, so a cell that was already split is not changed
            // again on a later close-up; the split needs at least three parts, otherwise index [2]
            // throws.
            if ((val1.Contains("|")))
            {
                // Both splits read the saved val1, so overwriting column 0 here does not affect
                // the value taken for column 2 on the next line.
                sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val1, "|")[2]);
                sprNatureOfBusiness_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(val1, "|")[1]);
            }
        }
    }
}
