/*
 * Keeps total and summary text boxes in step with the FarPoint Spread grids on a partial WinForms
 * form, and adds rows to those grids as the user types. Grid Change handlers clear a total and sum
 * one or more columns over the non-empty rows. TextChanged handlers carry those totals on into
 * summary boxes, and several handlers call others directly with null arguments to force a refresh.
 * Salary breakdown sub-grids are folded back into fixed columns of the main salary grid using the
 * serial number in their first column, and the salary grid is then totalled again. Numbers are
 * read with the VB Val function, so blank or non-numeric text counts as its leading number or as
 * 0.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// Sets the exempt-income schedule total to the sum of five boxes. Blank boxes count as 0,
        /// so 500, blank, 200, 0 and 0 give "700".
        /// </summary>
        private void txtOtherExemptIncome_TextChanged(object sender, EventArgs e)
        {
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtGrossAgri.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtExemptDTAA.Text));
        }

        /// <summary>
        /// Totals columns 2, 3 and 4 of the special-income grid into three boxes, then copies two
        /// of those totals onward.
        /// </summary>
        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Income Chargeble Tax
            txtSchdSITotal.Text = "";
            // Clearing to "" is enough to restart each sum, because Val("") is 0 on the first
            // pass. If the grid is empty, NonEmptyRowCount - 1 is -1, the loop is skipped and the
            // three boxes stay blank.
            txtSITotInc.Text = "";
            txtSITAXTotal.Text = "";
            var loopTo = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // The raw cell value is added with VB late-bound addition (Operators.AddObject),
                // not passed through Val as the other grids are.
                txtSITotInc.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITotInc.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 4].Value));
            }

            // Called directly once all three totals are final. The handler copies txtSITotInc and
            // txtSITAXTotal, not the box it is named after.
            txtSchdSITotal_TextChanged(null, null);
        }

        /// <summary>
        /// Copies the special-income total and its tax total into the summary boxes. The sender and
        /// arguments are ignored, so callers pass null.
        /// </summary>
        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            txtSplIncome.Text = txtSITotInc.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        /// <summary>
        /// Sums column 4 of the advance-tax grid into the total. When the form's blnAutoCalculate
        /// flag is set, it also splits the same amounts by the label in column 0.
        /// </summary>
        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Advance Tax Paid 
            txtTotalAdvanceTax.Text = "";
            var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
            // With the flag off, txtAdvTaxPaid and txtSATaxPaid keep their last values and only
            // the overall total is refreshed.
            if (blnAutoCalculate == true)
            {
                // Both split totals restart at 0 so the sums are rebuilt from scratch on every
                // change.
                txtAdvTaxPaid.Text = Conversions.ToString(0);
                txtSATaxPaid.Text = Conversions.ToString(0);
                var loopTo1 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= loopTo1; i++)
                {
                    // The comparison is binary and so case-sensitive. Only the exact label
                    // "Advance Tax" goes to txtAdvTaxPaid; every other label, blank included, goes
                    // to txtSATaxPaid. For example, rows "Advance Tax" 1000 and "x" 300 give 1000
                    // and 300, and a grand total of 1300.
                    if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[i, 0].Text, "Advance Tax", false) == 0)
                    {
                        txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
                    }
                    else
                    {
                        txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
                    }
                }
            }
        }

        /// <summary>
        /// Totals columns 7 and 8 of every non-empty TCS row into txtTotalTCS. It also rewrites
        /// column 10 of each row from the label in column 0.
        /// </summary>
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // TCS
            txtTotalTCS.Text = "";
            var loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // Each row adds both columns to the running total, so rows (300, 100) and (50, 0)
                // give 450.
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value)));
                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "1 - Self", false) == 0)
                {
                    // For "1 - Self", column 10 = col 4 + col 5 - col 7 - col 8. For example, 1000
                    // + 200 - 300 - 100 = 800.
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value));
                }

                if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "2 - Spouse or Other Person", false) == 0)
                {
                    // For "2 - Spouse or Other Person", column 10 = col 6 - col 7, and column 8 is
                    // not subtracted. Rows with any other label keep their existing column 10
                    // value, apart from the clamp below.
                    sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value));
                }
                // Negative results are clamped to 0. For example, 100 - 300 = -200 is stored as 0.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 10].Value)) < 0d)
                    sprTCS_Sheet1.Cells[i, 10].Value = 0;
            }
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            // Passing the text through Val means a cleared total shows "0" here rather than blank.
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
        {
            // TDS paid is the sum of three boxes, with blanks counting as 0.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        /// <summary>
        /// Resets four totals to 0, then sums column 3 as tax and column 4 as relief over the
        /// double-taxation rows. The relief is also split by the section text in column 5.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Double Taxation
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);
            var loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {

                // Total Tax
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                // The non-short-circuit | evaluates both comparisons. "90" or "90A" goes to the
                // applicable total, "91" goes to the not-applicable total, and any other text
                // counts only towards txtTxReliefUS90A. For example, rows (90, 400), (91, 100) and
                // (blank, 50) give 400, 100 and 550.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                }
                else
                {
                    if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                    {
                        txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                    }
                }
            }
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            // IIf evaluates both branches and returns an object, and negative totals show as 0.
            // For example, -50 gives "0" and 250 gives "250".
            txtRelief90.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtTotIncDTAAppl.Text) < 0d), 0, Conversion.Val(txtTotIncDTAAppl.Text)));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            // Same clamp as the applicable relief, applied to the not-applicable total; -10
            // becomes "0".
            txtRelief91.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(txtTotIncDTANotAppl.Text) < 0d), 0, Conversion.Val(txtTotIncDTANotAppl.Text)));
        }

        /// <summary>
        /// Each time the form is activated, checks whether any non-empty row of the double-taxation
        /// grid needs more height than it has. The scrollbar height is then chosen from that check.
        /// </summary>
        private void frmITR3_24_Activated(object sender, EventArgs e)
        {
            bool extraTallBarIsNeeded = false;
            // The checked cast to short throws OverflowException if the row count exceeds what a
            // short can hold. An empty grid gives -1, so the loop is skipped and the 17-high size
            // is used.
            var loopTo = checked((short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1));
            for (int j = 0; j <= loopTo; j++)
            {
                if (sprITR2SchdTR_Sheet1.GetPreferredRowHeight(j) > sprITR2SchdTR_Sheet1.Rows[j].Height)
                    extraTallBarIsNeeded = true;
            }

            if (extraTallBarIsNeeded == true)
            {
                // The width is 20 in both branches; only the height changes.
                sprITR2SchdTR.VerticalScrollBar.Size = new Size(20, 8);
            }
            else
            {
                sprITR2SchdTR.VerticalScrollBar.Size = new Size(20, 17);
            }
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell. Adding a row then
        /// lets data entry continue downward. Moving backward past the first cell adds nothing.
        /// </summary>
        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprGoodsTraded_Sheet1.RowCount += 1;
        }

        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprRawmaterial_Sheet1.RowCount += 1;
        }

        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprFinishedProduct_Sheet1.RowCount += 1;
        }

        private void sprSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSalary_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Reacts to button cells in the salary grid. Columns 3, 5 and 7 each show their breakdown
        /// group box, and column 9 opens the details box. Clicks in any other column do nothing.
        /// </summary>
        private void sprSalary_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            switch (e.Column)
            {
                case 3:
                    {
                        {
                            grbSal171.Visible = true;
                            grbSal171.Location = new Point(3, 344);
                            // The Point is converted to a Size, with X becoming the width and Y
                            // the height, so the box is 724 by 181.
                            grbSal171.Size = (Size)new Point(724, 181);
                            // Brought to the front so it draws over the salary grid at the same
                            // spot. All three breakdown boxes use the same position.
                            grbSal171.BringToFront();
                            break;
                        }
                    }

                case 5:
                    {
                        {
                            grbSal172.Visible = true;
                            grbSal172.Location = new Point(3, 344);
                            grbSal172.Size = (Size)new Point(724, 181);
                            grbSal172.BringToFront();
                            break;
                        }
                    }

                case 7:
                    {
                        {
                            grbSal173.Visible = true;
                            grbSal173.Location = new Point(3, 344);
                            grbSal173.Size = (Size)new Point(724, 181);
                            grbSal173.BringToFront();
                            break;
                        }
                    }

                case 9:
                    {
                        {
                            // Adding the group box to TabPage4's controls moves it under that
                            // page, taking it from any earlier parent.
                            TabPage4.Controls.Add(grbITRDetails);
                            grbITRDetails.BringToFront();
                            grbITRDetails.Visible = true;
                            // The shared ITRDetailsTag field already holds "Sal_89A" when
                            // ITRDetailsSheet is called.
                            ITRDetailsTag = "Sal_89A";
                            ITRDetailsSheet();
                            break;
                        }
                    }
            }
        }

        /// <summary>
        /// Sums column 1 of the other-allowance grid. A blank result means the grid has no
        /// non-empty rows.
        /// </summary>
        private void sprOtherAllowanceDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // OtherAllowanceDetails
            txtTotalOtherAllowance.Text = "";
            var loopTo = checked((short)(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= loopTo; i++)
                txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value)));
        }

        /// <summary>
        /// Recomputes column 12 of each non-empty salary row and adds those values into the gross
        /// salary total, which restarts at 0.
        /// </summary>
        private void sprSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Salary
            txtTotalGrossSalary.Text = Conversions.ToString(0);
            var loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // Column 12 = cols 2 + 4 + 6 + 8 + 10 + 11. Any value typed into it is
                // overwritten. For example, 50000 + 5000 + 0 + 0 + 1000 + 0 = 56000.
                sprSalary_Sheet1.Cells[i, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 11].Value));
                txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[i, 12].Value)));
            }
        }

        /// <summary>
        /// Rebuilds salary column 2 from the first breakdown grid. It zeroes the column for every
        /// filled salary row, then adds each breakdown amount (col 2) to the salary row named by
        /// that row's serial in col 0.
        /// </summary>
        private void sprsal171_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short ix;
            for (ix = 0; ix <= checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                sprSalary_Sheet1.Cells[ix, 2].Value = 0;
            }

            for (ix = 0; ix <= checked((short)(sprsal171_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                // Serials are 1-based, so "2" becomes row index 1. A blank or 0 serial gives -1,
                // and the next check skips it.
                short sr_no = checked((short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[ix, 0].Value)) - 1d));
                if (sr_no >= 0)
                {
                    sprSalary_Sheet1.Cells[sr_no, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[sr_no, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[ix, 2].Value));
                }
            }

            // The salary rows and gross total are recalculated so the new column 2 values count.
            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Rebuilds salary column 4 from the second breakdown grid, in the same way as column 2.
        /// Here a serial of 0, a blank serial, or one beyond the filled salary rows is not skipped
        /// but added to row 0.
        /// </summary>
        private void sprsal172_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short ix;
            for (ix = 0; ix <= checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                sprSalary_Sheet1.Cells[ix, 4].Value = 0;
            }

            for (ix = 0; ix <= checked((short)(sprSal172_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                short sr_No;
                // Example: with 3 filled salary rows, a serial of 5 or 0 sends the amount to row
                // 0, and a serial of 2 sends it to row 1.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ix, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ix, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    sr_No = 0;
                }
                else
                {
                    sr_No = checked((short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ix, 0].Value)) - 1d));
                }

                sprSalary_Sheet1.Cells[sr_No, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[sr_No, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[ix, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        /// <summary>
        /// Rebuilds salary column 6 from the third breakdown grid, using the same serial rule as
        /// column 4.
        /// </summary>
        private void sprsal173_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short ix;
            for (ix = 0; ix <= checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                sprSalary_Sheet1.Cells[ix, 6].Value = 0;
            }

            for (ix = 0; ix <= checked((short)(sprSal173_Sheet1.NonEmptyRowCount - 1)); ix = checked((short)unchecked(ix + 1)))
            {
                short sr_No;
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ix, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ix, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    sr_No = 0;
                }
                else
                {
                    sr_No = checked((short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ix, 0].Value)) - 1d));
                }

                sprSalary_Sheet1.Cells[sr_No, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[sr_No, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[ix, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        /// <summary>
        /// The close button hides all three breakdown boxes, not just its own, then folds the first
        /// grid into salary column 2.
        /// </summary>
        private void btnSal171_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal171_Change(null, null);
        }

        /// <summary>
        /// Hides all three breakdown boxes, then folds the second grid into salary column 4.
        /// </summary>
        private void btnSal172_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal172_Change(null, null);
        }

        /// <summary>
        /// Hides all three breakdown boxes, then folds the third grid into salary column 6.
        /// </summary>
        private void btnSal173_Click(object sender, EventArgs e)
        {
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal173_Change(null, null);
        }

        private void txtNetSalary_TextChanged(object sender, EventArgs e)
        {
            // Salary income = net salary - section 16 deductions. For example, 50000 - 2500 =
            // 47500.
            txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
        }

        private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
        {
            // Net salary = gross salary - other allowances. For example, 56000 - 6000 = 50000, a
            // value txtNetSalary_TextChanged reads.
            txtNetSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text));
        }

        private void txtSal16ia_TextChanged(object sender, EventArgs e)
        {
            // The deduction total that txtNetSalary_TextChanged subtracts is the sum of these
            // three boxes.
            txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
        }

        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GA_Sheet1.RowCount += 1;
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GB_Sheet1.RowCount += 1;
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GC_Sheet1.RowCount += 1;
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GD_Sheet1.RowCount += 1;
        }

        private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprAdvanceTax_Sheet1.RowCount += 1;
        }

        private void sprTDS16_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTDS16_Sheet1.RowCount += 1;
        }

        private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTDS16A_Sheet1.RowCount += 1;
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTCS_Sheet1.RowCount += 1;
        }

        private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
        }

        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchdTR_Sheet1.RowCount += 1;
        }

        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchFAB_Sheet1.RowCount += 1;
        }

        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchFAC_Sheet1.RowCount += 1;
        }

        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchFAD_Sheet1.RowCount += 1;
        }

        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchFAE_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// When the column 10 combo closes, copies the trimmed text after the first "-" into column
        /// 11. Text with no "-" clears column 11.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Column == 10)
            {
                const string sep = "-";
                string[] substrings = null;
                string SourceStr;
                SourceStr = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (SourceStr.Contains(sep))
                {
                    // Split cuts at every "-", but only the second piece is used, so "A - B - C"
                    // yields "B".
                    substrings = Strings.Split(SourceStr, sep);
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Conversions.ToString(Strings.Trim(substrings[1]));
                }
                else
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }

                // Sends a Tab keystroke to the active window so focus moves on after a choice is
                // made.
                SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2SchFAF_Sheet1.RowCount += 1;
        }

        private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchITR2FAA_Sheet1.RowCount += 1;
        }

        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSch10AA_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Same append-on-advance rule as the other grids.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchUD_Sheet1.RowCount += 1;
        }
    }
}
