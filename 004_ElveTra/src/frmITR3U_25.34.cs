/*
 * Event handlers for a tax-return entry form keep derived totals and computed grid cells in step
 * with what the user enters. Text-box handlers rebuild sums through Conversion.Val, so blank or
 * non-numeric text counts as zero. Grid Change handlers walk the non-empty rows or columns,
 * rewrite computed rows cell by cell and refresh the matching text-box totals. Both capital-gain
 * grid handlers then call CalculateTotalCG, the long-term one only while blnLoadFormITR is false.
 * Advance handlers grow their grids by one row, combo close-up handlers split a picked value or
 * reshade cells, and a label click starts a background worker.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Drawing;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// After a combo pick, splits "code - description" text in column 2 across columns 2 and 3;
        /// text without a hyphen is left untouched.
        /// </summary>
        private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string FyDesc;
            if ((sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-") == true))
            {
                FyDesc = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                // Only the first two pieces are kept: "X - Y - Z" leaves "X" in column 2 and "Y"
                // in column 3, and the Contains check guarantees index 1 exists.
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(FyDesc, "-", -1, Constants.vbBinaryCompare)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(FyDesc, "-", -1, Constants.vbBinaryCompare)[1]);
            }
        }

        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // House-property income is the entered total plus the pass-through amount; for example
            // "50000" and "" give 50000, because Val reads empty text as 0.
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            // The worker is a fresh local on each click, so repeated clicks start independent runs
            // of bwDitLogin_DoWork off the UI thread.
            System.ComponentModel.BackgroundWorker bwDitLogin = new System.ComponentModel.BackgroundWorker();
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        /// <summary>
        /// Nothing is done on completion, so a result or exception from DoWork is not surfaced
        /// here.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            // Each of these four donation handlers recomputes its total from all four fields every
            // time it runs, rather than adjusting the previous total.
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            // Data starts at column 4, so columns 0 to 3 are never recalculated; the upper bound
            // follows the last non-empty column.
            int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // Row 9 is the sum of rows 6, 7 and 8, and row 10 is row 4 minus that sum; for
                // example 1000 - (200 + 100 + 50) = 650.
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value));
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value));
                // Row 12 is floored at 0 only when row 11 is positive and larger than row 10: with
                // row 10 at 650, a row 11 of 700 gives 0 and 100 gives 550. A zero or negative row
                // 11 is simply subtracted.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value));
                }
            }

            // Runs after every column is rewritten, so it sees the fresh row 12 values.
            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
        {
            // The three totals are cleared first and then accumulated column by column; Val treats
            // the empty text as 0 on the first addition.
            txtTotalBefore23July.Text = "";
            txtTotalAfter23July.Text = "";
            txtTotalExcessTax.Text = "";
            int loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // Columns whose row 22 or row 23 text is not a valid date skip both branches, so
                // their computed rows keep whatever values they already held.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, i].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, i].Text))
                {
                    // Takes this branch only when row 22 falls before the cutoff literal and row
                    // 23 falls on or after it; Conversions.ToDate parses both using the current
                    // culture.
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, i].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        // In this branch row 10 sums rows 6, 8 and 9, whereas the other branch
                        // uses row 7 in place of row 6.
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
                        // CompareString with false is an exact, case-sensitive match, so only the
                        // status texts "Resident" and "R-NOR" take the resident path.
                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            // Rewrites row 7 as its numeric value, turning a blank or text cell
                            // into 0 before it is summed into row 11.
                            sprLTCGLand_Sheet1.Cells[7, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value));
                            sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[24, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
                        }
                        else
                        {
                            // For any other status, rows 7 and 11 are forced to 0.
                            sprLTCGLand_Sheet1.Cells[7, i].Value = 0;
                            sprLTCGLand_Sheet1.Cells[11, i].Value = 0;
                        }

                        // Row 12 is row 4 minus row 10 and is not floored here, so it can be
                        // negative.
                        sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value));
                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            // Row 13 uses the row 11 total instead of row 10, and is floored at 0
                            // just below.
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value));
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Value)) < 0d)
                            {
                                sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                            }

                            // Row 16 is row 13 less row 14; for a non-resident row it is not
                            // recomputed, and only the zero floor below is applied to its existing
                            // value.
                            sprLTCGLand_Sheet1.Cells[16, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value));
                        }

                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[16, i].Value)) < 0d)
                        {
                            sprLTCGLand_Sheet1.Cells[16, i].Value = 0;
                        }

                        // Same rule as the short-term grid: row 15 becomes 0 only if row 14 is
                        // positive and exceeds row 12, otherwise row 12 minus row 14.
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)))
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value));
                        }

                        if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                        {
                            // Rows 18 and 19 apply 12.5% to row 15 and 20% to row 16. Math.Round
                            // on a double rounds halves to even, so 12.5 becomes 12; for example
                            // row 15 = 100000 gives 12500 and row 16 = 50000 gives 10000.
                            sprLTCGLand_Sheet1.Cells[18, i].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[15, i].Value)) * 0.125);
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[18, i].Value = 0;
                            }

                            sprLTCGLand_Sheet1.Cells[19, i].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[16, i].Value)) * 0.2);
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[19, i].Value = 0;
                            }

                            // Row 20 is row 18 minus row 19, floored at 0; with the figures above
                            // it is 12500 - 10000 = 2500.
                            sprLTCGLand_Sheet1.Cells[20, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[18, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[19, i].Value));
                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, i].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[20, i].Value = 0;
                            }
                        }

                        // Only columns that took this branch add their row 15 to the after total.
                        txtTotalAfter23July.Text = Conversions.ToString(Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[15, i].Value)));
                    }
                    else
                    {
                        // Rows 11 and 13 are zeroed here, but rows 16, 18, 19 and 20 are not
                        // touched, so they keep earlier values.
                        sprLTCGLand_Sheet1.Cells[11, i].Value = 0;
                        sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
                        sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value));
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)))
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[15, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value));
                        }

                        // Columns outside the first branch that still have two valid dates add
                        // their row 15 to the before total.
                        txtTotalBefore23July.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[15, i].Value)));
                    }
                }

                // Row 20 is added for every column regardless of branch, including columns with
                // unparsed dates; the running total is clamped to 0 after each addition.
                txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[20, i].Value)));
                if (Conversion.Val(txtTotalExcessTax.Text) < 0d)
                {
                    txtTotalExcessTax.Text = Conversions.ToString(0);
                }
            }

            // Skipped while blnLoadFormITR is true, so loading the form fills this grid without
            // triggering the capital-gain total.
            if (blnLoadFormITR == false)
            {
                CalculateTotalCG();
            }
        }

        /// <summary>
        /// When the Advance event reports forward movement, one empty row is appended so entry can
        /// continue; moving backward leaves the row count unchanged.
        /// </summary>
        private void sprGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGST_Sheet1.RowCount += 1;
            };
        }

        private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount += 1;
            };
        }

        /// <summary>
        /// Reshades the row after a combo pick: for "O - Other PAN" in column 0, columns 5 and 9 to
        /// 11 turn grey (224,224,224) and columns 6 and 7 turn white, and any other pick reverses
        /// the shading. Only colours change, not values or locking.
        /// </summary>
        private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
        {
            int j;
            // Starts from "0" and then adds column 9 of each non-empty row. Unlike the other grid
            // handlers, the raw cell value is combined through late-bound Operators.AddObject
            // instead of being passed through Val.
            txtSellerTDS.Text = Conversions.ToString(0);
            int loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[j, 9].Value));
        }

        private void sprTDS16_Change(object sender, ChangeEventArgs e)
        {
            int j;
            // Both totals restart from empty text, which Val reads as 0, and are rebuilt from
            // columns 2 and 3 of every non-empty row, so edits and deletions are reflected in
            // full.
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            int loopTo = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16_Sheet1.Cells[j, 2].Value)));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16_Sheet1.Cells[j, 3].Value)));
            }
        }

        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            int j;
            // Sums column 9 of every non-empty row, reading blank or non-numeric cells as 0
            // through Val.
            txtTDS16A.Text = "";
            int loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[j, 9].Value)));
        }

        /// <summary>
        /// Same shading rule as sprTDS16A_ComboCloseUp, applied to the same column positions in
        /// this grid.
        /// </summary>
        private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        /// <summary>
        /// Appends a row when the user advances forward past the end of the grid, as the other
        /// Advance handlers do.
        /// </summary>
        private void sprCG112A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount += 1;
            };
        }
    }
}
