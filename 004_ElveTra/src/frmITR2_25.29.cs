/*
 * Event handlers and recalculation routines for the capital-gains, salary, exemption and TDS grids
 * of the frmITR2_25 form. Long-term gains on land are worked out down the rows of each column of
 * sprLTCGLand_Sheet1. A deduction panel feeds row 14 of that grid through btnLTCG1_Click, which
 * then reruns sprLTCGLand_Change. Both gain-change handlers call CalculateTotalCG only while
 * blnLoadFormITR is false. Many small handlers record the last grid clicked in
 * TPITRMod1.activeSpread, add a row when the user advances past the end of a grid, or size grids
 * to the selected tab page.
 */
using System;
using System.Data.OleDb;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Interaction = Microsoft.VisualBasic.Interaction;

namespace ElveTra
{
    public partial class frmITR2_25 : global::System.Windows.Forms.Form
    {
        /// <summary>
        /// Closes the deduction panel opened from row 14 of sprLTCGLand. It totals the deduction
        /// rows entered for each property column, writes each total back into row 14 and then
        /// recalculates the gains.
        /// </summary>
        private void btnLTCG1_Click(object sender, System.EventArgs e)
        {
            checked
            {
                short i;
                // Index of the last column. The checked block makes the short cast and the loop
                // counters throw OverflowException rather than wrap.
                short intTotColumn = (short)(sprLTCGLand_Sheet1.ColumnCount - 1);
                short j;
                FarPoint.Win.Spread.CellType.ButtonCellType ButtonCell;
                double dblTotDeduction;

                // Property data starts at column 4, so column i matches deduction entries numbered
                // i - 3 (column 4 matches entry 1, column 5 matches entry 2).
                for (i = 4; i <= intTotColumn; i++)
                {
                    ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                    dblTotDeduction = 0.0;
                    // Scans every non-empty row of the deduction grid. Column 0 holds the entry
                    // number and column 2 holds the amount, so amounts for the same property add
                    // up. Blank amounts count as 0 through Conversion.Val.
                    for (j = 0; j <= sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1; j++)
                    {
                        if (Operators.ConditionalCompareObjectEqual(sprLTCGDeduct1_Sheet1.Cells[(int)j, 0].Value, (i - 3), false))
                        {
                            dblTotDeduction = dblTotDeduction + Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[(int)j, 2].Value);
                        }
                    }

                    // A zero total puts the caption "Details" back on the button and stores 0.
                    // Otherwise the button shows the total, and the cell value holds the number
                    // the recalculation reads.
                    if (dblTotDeduction == 0)
                    {
                        ButtonCell.Text = "Details";
                        sprLTCGLand_Sheet1.Cells[14, i].CellType = ButtonCell;
                        sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
                    }
                    else
                    {
                        ButtonCell.Text = Conversions.ToString(dblTotDeduction);
                        sprLTCGLand_Sheet1.Cells[14, i].CellType = ButtonCell;
                        sprLTCGLand_Sheet1.Cells[14, i].Value = dblTotDeduction;
                    }
                }

                pnlLTCG1.Visible = false;

                // The change handler ignores its arguments, so passing null forces a full
                // recalculation of every column using the new row 14 values.
                sprLTCGLand_Change(null, null);

            }
        }

        /// <summary>
        /// Opens the pop-up that belongs to the clicked button row of sprLTCGLand. Button clicks on
        /// any other row do nothing.
        /// </summary>
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 14)
            {
                // Row 14 opens the deduction panel that btnLTCG1_Click later closes and totals.
                pnlLTCG1.Visible = true;
                pnlLTCG1.BringToFront();
                pnlLTCG1.Location = new Point(99, 94);
                pnlLTCG1.Size = new Size(400, 100);
            }
            else if (e.Row == 21)
            {
                // Row 21 shows the buyer details group box, at the same position as the deduction
                // panel but wider.
                grbLTCGBuyer.Visible = true;
                grbLTCGBuyer.BringToFront();
                grbLTCGBuyer.Location = new Point(99, 94);
                grbLTCGBuyer.Size = new Size(927, 144);

            }
            else if (e.Row == 8)
            {
                // Row 8 moves the shared details group box onto TabPage15 before showing it. It
                // passes the Tag of column 3 in row 8 to ITRDetailsSheet through ITRDetailsTag,
                // whichever column was clicked.
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
                ITRDetailsSheet();
            }

        }



        /// <summary>
        /// Advance fires when the user moves past the last cell. AdvanceNext is true only when
        /// moving forward, so tabbing off the end adds one empty row, while moving backward adds
        /// nothing.
        /// </summary>
        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1;

            }
        }

        /// <summary>
        /// Records the grid the mouse went down on, so code that reads TPITRMod1.activeSpread acts
        /// on the grid last clicked.
        /// </summary>
        private void sprsal171_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsal171;
        }

        private void sprsal172_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal172;

        }

        private void sprsal173_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSal173;
        }
        /// <summary>
        /// Same grow-on-advance rule as sprOSSI, for the first salary grid. The next two handlers
        /// repeat it for the other two.
        /// </summary>
        private void sprsal171_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprsal171_Sheet1.RowCount = sprsal171_Sheet1.RowCount + 1;

            }
        }

        private void sprsal172_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSal172_Sheet1.RowCount = sprSal172_Sheet1.RowCount + 1;

            }

        }

        private void sprsal173_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSal173_Sheet1.RowCount = sprSal173_Sheet1.RowCount + 1;

            }
        }

        /// <summary>
        /// Keeps column 9 as the sum of columns 7 and 8 on every edit in the row, for example 5000
        /// + 2000 = 7000. A blank cell counts as 0.
        /// </summary>
        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Enter and Leave are paired, so every MaximiseSpread call on focus is matched by
        /// MinimisedSprad when focus moves away.
        /// </summary>
        private void sprUnlisted_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprUnlisted);

        }

        private void sprUnlisted_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprUnlisted);
        }

        private void sprEIagri_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprEIagri);
        }
        /// <summary>
        /// The buyer grids, the 80GGA grid and the deduction grids below all register themselves as
        /// the active grid the same way.
        /// </summary>
        private void sprSTCGBuyer_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCGBuyer;
        }

        private void sprlTCGBuyer_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprLTCGBuyer;
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprCGDeduction54_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54;
        }

        private void sprCGDeduction54B_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54B;
        }

        private void sprCGDeduction54F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54F;
        }

        private void sprCGDeduction115F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }
        /// <summary>
        /// Recalculates each long-term gain column of sprLTCGLand. Row 22 holds the first date and
        /// row 23 the second. They choose between two paths, and the routine rebuilds the before,
        /// after and excess totals from scratch on every call.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                // Columns are scanned from 4 up to NonEmptyColumnCount - 1, so trailing empty
                // columns are skipped.
                int intTotCloum = sprLTCGLand_Sheet1.NonEmptyColumnCount;
                // The totals are cleared first because Conversion.Val of empty text is 0, so each
                // one then builds up from zero across the loop.
                txtTotalBefore23July.Text = "";
                txtTotalAfter23July.Text = "";
                txtTotalExcessTax.Text = "";
                for (int lngCol = 4; lngCol <= intTotCloum - 1; lngCol++)
                {
                    // Both cells must parse as dates. A column with a missing or invalid date
                    // skips every row calculation but still adds its row 20 value to the excess
                    // total below.
                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, lngCol].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, lngCol].Text))
                    {
                        // This path is taken only when row 22 is before the hard-coded cutoff and
                        // row 23 is on or after it. The & operator evaluates both comparisons
                        // every time.
                        if (Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, lngCol].Text).CompareTo(Conversions.ToDate("23/07/2024")) < 0 & Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, lngCol].Text).CompareTo(Conversions.ToDate("23/07/2024")) >= 0)
                        {
                            // Row 10 = rows 6 + 8 + 9 on this path. The else path uses row 7 in
                            // place of row 6.
                            sprLTCGLand_Sheet1.Cells[10, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, lngCol].Value);

                            // For "Resident" or "R-NOR" (an exact, case-sensitive match), row 11 =
                            // rows 7 + 24 + 9. Row 7 is rewritten as a number first. Any other
                            // status zeroes rows 7 and 11.
                            if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                            {
                                sprLTCGLand_Sheet1.Cells[7, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, lngCol].Value);
                                sprLTCGLand_Sheet1.Cells[11, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[24, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, lngCol].Value);
                            }
                            else
                            {
                                sprLTCGLand_Sheet1.Cells[7, lngCol].Value = 0;
                                sprLTCGLand_Sheet1.Cells[11, lngCol].Value = 0;
                            }

                            // Row 12 = row 4 - row 10 and may be negative. For example, 1,000,000
                            // - 600,000 = 400,000.
                            sprLTCGLand_Sheet1.Cells[12, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, lngCol].Value);
                            if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                            {
                                // For the two listed statuses, row 13 = row 4 - row 11, floored at
                                // 0, and row 16 = row 13 less the row 14 deductions. For example,
                                // 1,000,000 - 700,000 = 300,000, then 300,000 - 50,000 = 250,000.
                                sprLTCGLand_Sheet1.Cells[13, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, lngCol].Value);
                                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, lngCol].Value) < 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[13, lngCol].Value = 0;
                                }

                                sprLTCGLand_Sheet1.Cells[16, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[13, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value);
                            }

                            // Row 16 is floored at 0 for every status. For other statuses it keeps
                            // whatever value it already held.
                            if (Conversion.Val(sprLTCGLand_Sheet1.Cells[16, lngCol].Value) < 0)
                            {
                                sprLTCGLand_Sheet1.Cells[16, lngCol].Value = 0;
                            }

                            // When the deductions are positive and exceed row 12, row 15 is 0
                            // instead of negative. Otherwise row 15 = row 12 - row 14, so a zero
                            // deduction passes a negative row 12 straight through.
                            if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, lngCol].Value))
                            {
                                sprLTCGLand_Sheet1.Cells[15, lngCol].Value = 0;
                            }
                            else
                            {
                                sprLTCGLand_Sheet1.Cells[15, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value);
                            }

                            if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                            {
                                // Row 18 = row 15 × 0.125 and row 19 = row 16 × 0.2, each rounded
                                // by Math.Round with midpoint to even and floored at 0. With
                                // 350,000 and 250,000 these give 43,750 and 50,000.
                                sprLTCGLand_Sheet1.Cells[18, lngCol].Value = System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, lngCol].Value) * 0.125);
                                if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, lngCol].Value, 0, false))
                                {
                                    sprLTCGLand_Sheet1.Cells[18, lngCol].Value = 0;
                                }

                                sprLTCGLand_Sheet1.Cells[19, lngCol].Value = System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, lngCol].Value) * 0.2);
                                if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, lngCol].Value, 0, false))
                                {
                                    sprLTCGLand_Sheet1.Cells[19, lngCol].Value = 0;
                                }

                                // Row 20 = row 18 - row 19. In the example, 43,750 - 50,000 is
                                // negative, so the check below sets it to 0.
                                sprLTCGLand_Sheet1.Cells[20, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[18, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[19, lngCol].Value);
                            }

                            if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, lngCol].Value, 0, false))
                            {
                                sprLTCGLand_Sheet1.Cells[20, lngCol].Value = 0;
                            }

                            // Row 15 of this column is added to the after-cutoff total.
                            txtTotalAfter23July.Text = Conversions.ToString(Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, lngCol].Value));
                        }
                        else
                        {
                            // Path for dates that do not span the cutoff. Rows 11 and 13 are
                            // zeroed, row 10 = rows 7 + 8 + 9, and row 15 follows the same
                            // deduction rule as above.
                            sprLTCGLand_Sheet1.Cells[11, lngCol].Value = 0;
                            sprLTCGLand_Sheet1.Cells[13, lngCol].Value = 0;
                            sprLTCGLand_Sheet1.Cells[10, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, lngCol].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, lngCol].Value);
                            sprLTCGLand_Sheet1.Cells[12, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, lngCol].Value);
                            if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, lngCol].Value))
                            {
                                sprLTCGLand_Sheet1.Cells[15, lngCol].Value = 0;
                            }
                            else
                            {
                                sprLTCGLand_Sheet1.Cells[15, lngCol].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, lngCol].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, lngCol].Value);
                            }

                            // Row 15 of this column goes into the before-cutoff total instead.
                            txtTotalBefore23July.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, lngCol].Value));
                        }
                    }


                    // The row 20 value of every scanned column is added, whichever path ran. The
                    // running total is reset to 0 whenever it goes negative.
                    txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, lngCol].Value));

                    if (Conversion.Val(txtTotalExcessTax.Text) < 0)
                    {
                        txtTotalExcessTax.Text = Conversions.ToString(0);
                    }
                }

                // blnLoadFormITR suppresses the overall total while the form is being filled, so
                // the total is not recomputed once per loaded cell.
                if (!blnLoadFormITR)
                {
                    CalculateTotalCG();
                }
            }
        }

        /// <summary>
        /// Recalculates each short-term gain column of sprSTCGLand with a single path that has no
        /// date or residency split, then refreshes the overall total unless the form is loading.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                short m;

                // The checked cast to short throws if the column count does not fit in a short.
                short intTotCloum = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
                for (m = 4; m <= intTotCloum; m++)
                {
                    // Row 9 = rows 6 + 7 + 8, and row 10 = row 4 - row 9. For example, 500,000 -
                    // 300,000 = 200,000.
                    sprSTCGLand_Sheet1.Cells[9, m].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, m].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, m].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, m].Value);
                    sprSTCGLand_Sheet1.Cells[10, m].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, m].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, m].Value);
                    // Deductions in row 11 that are positive and larger than row 10 give row 12 =
                    // 0. With row 11 at 250,000 against 200,000, row 12 is 0. With 50,000, row 12
                    // is 150,000.
                    if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, m].Value) > 0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, m].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, m].Value))
                    {
                        sprSTCGLand_Sheet1.Cells[12, m].Value = 0;
                    }
                    else
                    {
                        sprSTCGLand_Sheet1.Cells[12, m].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, m].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, m].Value);
                    }

                }



                if (!blnLoadFormITR)
                {
                    CalculateTotalCG();
                }


            }
        }

        /// <summary>
        /// Resizes the grids of the newly selected tab whenever the tab control is clicked.
        /// </summary>
        private void TabControl1_Click(object sender, System.EventArgs e)
        {
            SetSpreadWidth((short)TabControl1.SelectedIndex);
        }

        /// <summary>
        /// Sets the listed grids to their tab page width less 50 pixels, so a 1000-pixel page gives
        /// a 950-pixel grid. Tab indexes do not map one-to-one onto page names: index 8 uses
        /// TabPage7 and index 19 uses TabPage21.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            checked
            {
                switch (intSheetNo)
                {
                    case 0:
                        {
                            sprUnlisted.Width = TabPage1.Width - 50;
                            break;
                        }

                    case 3:
                        {
                            sprSalary.Width = TabPage4.Width - 50;
                            break;
                        }

                    case 8:
                        {
                            sprOS2.Width = TabPage7.Width - 50;
                            break;
                        }

                    case 11:
                        {
                            sprBfCfLosses.Width = TabPage9.Width - 50;
                            break;
                        }

                    // These indexes do nothing, as do indexes that match no case.
                    case 9:
                    case 10:
                    case 12:
                    case 13:
                    case 14:
                    case 16:
                        {
                            break;
                        }

                    // All grids on the same page get the same width.
                    case 15:
                        {
                            sprTDS26QB.Width = TabPage12.Width - 50;
                            sprTDS16A.Width = TabPage12.Width - 50;
                            sprTCS.Width = TabPage12.Width - 50;
                            break;
                        }

                    case 17:
                        {
                            sprSchITR2FAA.Width = TabPage18.Width - 50;
                            sprSchITR2FA2.Width = TabPage18.Width - 50;
                            sprSchITR2FA3.Width = TabPage18.Width - 50;
                            sprSchITR2FA4.Width = TabPage18.Width - 50;
                            sprITR2SchFAB.Width = TabPage18.Width - 50;
                            sprITR2SchFAC.Width = TabPage18.Width - 50;
                            sprITR2SchFAD.Width = TabPage18.Width - 50;
                            sprITR2SchFAE.Width = TabPage18.Width - 50;
                            sprITR2SchFAF.Width = TabPage18.Width - 50;
                            sprITR2SchFAG.Width = TabPage18.Width - 50;

                            break;
                        }

                    case 18:
                        {
                            sprPTI.Width = TabPage19.Width - 50;

                            sprImmovableAsset.Width = TabPage19.Width - 50;

                            break;
                        }

                    case 19:
                        {
                            sprCG112A.Width = TabPage21.Width - 50;

                            break;
                        }

                    case 20:
                        {
                            sprCG115AD.Width = TabPage22.Width - 50;

                            break;
                        }

                    case 21:
                        {
                            sprVDA.Width = TabPage24.Width - 50;



                            break;
                        }

                }
            }
        }

        private void SaveITRDetails(string strSave)
        {
            checked
            {
               
            }
        }



        /// <summary>
        /// Same grow-on-advance rule for the agricultural income grid.
        /// </summary>
        private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEIagri_Sheet1.RowCount = sprEIagri_Sheet1.RowCount + 1;
            }
        }

        private void sprEIagri_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        /// <summary>
        /// Same rule for the DTAA exemption grid.
        /// </summary>
        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount = sprEmtDTAA_Sheet1.RowCount + 1;
            }
        }


        private void sprEmtDTAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }



        private void sprOtherExemptDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }


        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;

            }
        }

        private void sprUnlisted_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {

            TPITRMod1.activeSpread = sprUnlisted;
        }

        /// <summary>
        /// After a choice in column 2, text of the form "code - description" is split into two
        /// cells. For example, "A - B" leaves "A" in column 2 and "B" in column 3.
        /// </summary>
        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                // The text is copied first because column 2 is overwritten before the second split
                // reads it. With more hyphens, as in "A - B - C", only the segment "B" reaches
                // column 3.
                string txt =sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(txt, "-", -1, CompareMethod.Binary)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(txt, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Mirrors the numeric value of txtAMTJC into txtdeemedIncome. Conversion.Val reads leading
        /// digits only, so "12abc" gives "12" and non-numeric text gives "0".
        /// </summary>
        private void txtAMTJC_TextChanged(object sender, System.EventArgs e)
        {
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(txtAMTJC.Text));
        }

        /// <summary>
        /// Recolours one TDS row after the combo in column 0 closes. Only the back colours change.
        /// </summary>
        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Only the exact, case-sensitive text "O - Other PAN" greys columns 6, 10, 11 and 12
            // and whitens 7 and 8. Any other choice, including blank, reverses both sets.
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);

            }
        }
    }
}
