/*
 * Event handlers for a tax-return form that keep derived text boxes and grid cells in step with
 * what the user types. Each TextChanged handler rebuilds a total from the fields it depends on.
 * Writing a new value into another box fires that box's own TextChanged, so edits cascade down a
 * chain. For example, the four tax-paid boxes feed txtTotalTaxPaid, and its handler then splits
 * the balance into tax payable or refund. Grid Change handlers re-add one column into a total box,
 * Advance handlers append a row, and MouseDown handlers record the clicked grid in the shared
 * TPITRMod1.activeSpread. Conversion.Val reads only the leading number of a string, so blank or
 * non-numeric text counts as 0.
 */
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// The sum is rebuilt from all four boxes rather than adjusted by the change, so each of
        /// the four handlers gives the same result. For example, advance 1000, TDS 500 and two
        /// blanks give "1500".
        /// </summary>
        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        /// <summary>
        /// Tax plus interest is compared with tax paid, and the gap is rounded to the nearest 10 by
        /// TPITRMod1. The other box is then set to 0. A tie goes to the else branch, giving a
        /// refund of the rounded zero and a payable of 0. For example, 12345 due and 10000 paid
        /// puts the rounded 2345 in payable and 0 in refund.
        /// </summary>
        private void txtTotalTaxPaid_TextChanged_1(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            // The rebate is taken straight off the taxable figure. Setting this box fires
            // txtTaxPayableAfterRebate_TextChanged, which adds cess.
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }
        private void txtTaxPayableAfterRebate_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of tax after rebate, rounded by Math.Round, which by default rounds
            // halves to the even number. For example, 12345 gives 493.8, which rounds to 494.
            txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04d));
            // To Check if Education Calculated is Different decimal Points from the earlier Value
            if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1d)
            {
                txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
            }

            // Setting txtEducationCess already fires its handler with this same sum. This line
            // still covers the case where the cess text did not change, because then no event
            // fires.
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }
        /// <summary>
        /// Keeps the total correct when the cess box is edited directly or set by the handler
        /// above.
        /// </summary>
        private void txtEducationCess_TextChanged(object sender, EventArgs e)
        {
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext marks a forward move past the end of the grid. One row is appended at
            // the end so entry can continue.
            if (e.AdvanceNext)
            {
                sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1);
            }
        }

        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        { CallDeduction(); }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            // The compare is case-sensitive against "Yes". The non-short-circuit & evaluates both
            // sides. Under the new regime a negative house income is left out of gross income. For
            // example, salary 500000, house -200000 and other 10000 give 510000 here and 310000 in
            // the else branch.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(txtHouseIncome.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncome.Text));
                // Both branches add LTCG112A on top of the gross income just written.
                txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text));
                txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
        }
        private void sprTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total is reset to 0 and then rebuilt by adding column 4 over rows 0 to
            // NonEmptyRowCount-1. If the count is 0 the loop does not run and the total stays "0".
            // The short counter's checked cast throws OverflowException if the count exceeds the
            // short range.
            txtTotAdvTxAmt.Text = Conversions.ToString(0);
            short j = 0;
            short nLoopUntil0 = checked((short)(sprTxPayment_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTotAdvTxAmt.Text = Conversions.ToString(Conversion.Val(txtTotAdvTxAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTxPayment_Sheet1.Cells[i, 4].Value)));
                checked { ++i; }
            }
        }
        private void sprTDS16AB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 3 is added the same way, from a reset of 0.
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short j = 0;
            short nLoopUntil0 = checked((short)(sprTDS16AB_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 3].Value)));
                checked { ++i; }
            }

            // TDS paid is rebuilt from salary TDS, the claimed amount kept by sprTDS16A_Change,
            // and txtTDS26QC. Setting it cascades through txtTDSPaid_TextChanged to the total tax
            // paid and then to payable or refund.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double rent10 = 0d;
            // Fixed cell layout in column 1: row 3 = row 4 + row 5, and row 6 = row 2 minus 10% of
            // row 3, floored at 0. Row 7 is 50% of row 3 when row 0 reads "Metro", otherwise 40%.
            // Row 8 = minimum of rows 1, 6 and 7. For example, row 4 = 30000 and row 5 = 0 give
            // row 3 = 30000 and rent10 = 3000. Then row 2 = 12000 gives row 6 = 9000, and a
            // non-Metro row 7 is 12000. With row 1 = 10000, row 8 becomes 9000.
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            // With zero or negative row 3, rent10 stays 0, so row 6 equals row 2.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
            {
                rent10 = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1d);
            }

            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)) - rent10;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            }

            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5d));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4d));
            }

            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
        }

        /// <summary>
        /// Returns the smallest of the three values by keeping a running minimum. On ties the
        /// earlier value is kept, which gives the same number.
        /// </summary>
        private double GetMinimum(double a, double b, double c)
        {
            double Minimum = a;
            if (b < Minimum)
                Minimum = b;
            if (c < Minimum)
                Minimum = c;
            return Minimum;
        }
        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Both totals are reset to 0 before the loop, which uses an int counter. Column 4 is
            // added as a raw object through Visual Basic late-bound addition rather than through
            // Val. Column 5 goes through Val.
            txtTotTaxDctdOthThanSal.Text = Conversions.ToString(0);
            txtTotAmtClaimed.Text = Conversions.ToString(0);
            int j = 0;
            int nLoopUntil0 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            int i = j;
            while (i <= nLoopUntil0)
            {
                txtTotTaxDctdOthThanSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDctdOthThanSal.Text), sprTDS16A_Sheet1.Cells[i, 4].Value));
                txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)));
                checked { ++i; }
            }

            // Same three-part TDS sum as in sprTDS16AB_Change, so either grid's edit yields the
            // same txtTDSPaid.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total is reset to "" rather than "0". Val reads it as 0 on the first pass, but
            // an empty grid leaves the box blank. Column 6 is added per row.
            txttotHPInt.Text = "";
            short j = 0;
            short nLoopUntil0 = checked((short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 6].Value)));
                checked { ++i; }
            }
        }

        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // SheetView and argSheet refer to the same sheet, so the net effect is one extra
                // row at the end.
                FarPoint.Win.Spread.SheetView SheetView = sprHPInterest_Sheet1;
                FarPoint.Win.Spread.SheetView argSheet = SheetView;
                SheetView.RowCount = checked(argSheet.RowCount + 1);
            }
        }
        private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid in the shared TPITRMod1.activeSpread field on each mouse press.
            TPITRMod1.activeSpread = sprHPInterest;
        }

        /// <summary>
        /// Same row-append pattern as sprHPInterest_Advance, used for each of the four interest
        /// grids.
        /// </summary>
        private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView SheetView = sprInt80EEB_Sheet1;
                FarPoint.Win.Spread.SheetView argSheet = SheetView;
                SheetView.RowCount = checked(argSheet.RowCount + 1);
            }
        }

        private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView SheetView = sprInt80EEA_Sheet1;
                FarPoint.Win.Spread.SheetView argSheet = SheetView;
                SheetView.RowCount = checked(argSheet.RowCount + 1);
            }
        }

        private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView SheetView = sprInt80EE_Sheet1;
                FarPoint.Win.Spread.SheetView argSheet = SheetView;
                SheetView.RowCount = checked(argSheet.RowCount + 1);
            }
        }

        private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView SheetView = sprInt80E_Sheet1;
                FarPoint.Win.Spread.SheetView argSheet = SheetView;
                SheetView.RowCount = checked(argSheet.RowCount + 1);
            }
        }

        /// <summary>
        /// Each of these MouseDown handlers stores its own grid in TPITRMod1.activeSpread, so the
        /// field holds whichever grid was pressed last.
        /// </summary>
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

        /// <summary>
        /// Adds column 6 of the 80E grid into txtTot80E, starting from "". An empty grid therefore
        /// leaves the box blank rather than showing 0.
        /// </summary>
        private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            short j = 0;
            short nLoopUntil0 = checked((short)(sprInt80E_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value)));
                checked { ++i; }
            }
        }

        /// <summary>
        /// Same column-6 sum, written to txtTot80EE.
        /// </summary>
        private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            short j = 0;
            short nLoopUntil0 = checked((short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value)));
                checked { ++i; }
            }
        }

        /// <summary>
        /// Same column-6 sum, written to txtTot80EEA.
        /// </summary>
        private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            short j = 0;
            short nLoopUntil0 = checked((short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
                checked { ++i; }
            }
        }

        /// <summary>
        /// Same column-6 sum, written to txtTot80EEB. Its short counter has the same overflow limit
        /// as the other grids.
        /// </summary>
        private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            short j = 0;
            short nLoopUntil0 = checked((short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1));
            short i = j;
            while (i <= nLoopUntil0)
            {
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
                checked { ++i; }
            }
        }
    }
}
