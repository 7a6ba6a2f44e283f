/*
 * Event handlers for a tabbed form whose data sits in FarPoint Spread grids. The losses-grid
 * change handler recomputes row 18 for each column from rows 15 to 17 and a per-column limit row,
 * refreshes column 5 from columns 3 and 4, and writes a row-17 total into a text box. The Previous
 * and Next buttons step the tab control without leaving its range, and another button shows or
 * hides the tenant group box. The schedule-grid key and combo handlers split a column-0 entry of
 * the form "left - right" into two cells as soon as it contains a dash. The handlers share no
 * state except the grid cells and the activeSpread field on TPITRMod1, which is set on mouse move.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Schema;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Rebuilds the derived cells of the losses sheet after any change, then shows the sum of
        /// row 17 across columns 2, 3 and 6 to 10 in txtLossesOfCrYear.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
        {
            short ColIdx = default;
            // Row 17 is read into locals before the loop. The loop only writes row 18 and column 5
            // of rows 0 to 14, so the total at the end uses row 17 as it stood on entry.
            int argRow = 17;
            var cell = sprBfCfLosses_Sheet1.Cells[argRow, 2];
            double col1AdjLoss = Conversion.Val(cell.Value);
            var col1 = sprBfCfLosses_Sheet1.Cells[17, 3];
            double col1d = Conversion.Val(col1.Value);
            var col2 = sprBfCfLosses_Sheet1.Cells[17, 6];
            double col2b212 = Conversion.Val(col2.Value);
            var col3 = sprBfCfLosses_Sheet1.Cells[17, 7];
            double col3c = Conversion.Val(col3.Value);
            var col4 = sprBfCfLosses_Sheet1.Cells[17, 8];
            double col4x = Conversion.Val(col4.Value);
            var col5 = sprBfCfLosses_Sheet1.Cells[17, 9];
            double col5h = Conversion.Val(col5.Value);
            var col6 = sprBfCfLosses_Sheet1.Cells[17, 10];
            double col6ies = Conversion.Val(col6.Value);
            // ColumnCount is cast to short. With fewer than three columns the loop body never runs
            // and only the total is written.
            short lastColIdx = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1);
            for (ColIdx = 2; ColIdx <= lastColIdx; ColIdx = (short)(ColIdx + 1))
            {
                // Each case gives row 18 = row15 - row16 + row17 and, when row 16 does not exceed
                // the column's limit row, also subtracts (limit - row16). The cases differ only in
                // which row serves as the limit.
                switch (ColIdx)
                {
                    case 6:
                    case 10:
                        {
                            // Columns 6 and 10 use row 9 as the limit. Example: rows 15, 16 and 17
                            // hold 100, 30 and 10 and row 9 holds 50. Since 30 is not above 50,
                            // the carry-forward is 20 and row 18 becomes 100 - 30 + 10 - 20 = 60.
                            // With row 9 at 20 the first branch applies and row 18 becomes 80.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, ColIdx].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value));
                            }
                            else
                            {
                                // Zero when row 16 equals the limit, so both branches then give
                                // the same result.
                                double currentCarryForward = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value);
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value) - currentCarryForward);
                            }

                            break;
                        }

                    case 7:
                        {
                            // Column 7 takes its limit from row 0 rather than row 9 or row 5.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, ColIdx].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value));
                            }
                            else
                            {
                                double currentCarryForward = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value);
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value) - currentCarryForward);
                            }

                            break;
                        }

                    case 8:
                    case 9:
                        {
                            // Columns 8 and 9 use row 5 as the limit, the same as the default
                            // case.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value));
                            }
                            else
                            {
                                double currentCarryForward = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value);
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value) - currentCarryForward);
                            }

                            break;
                        }

                    // The loop reaches column 3 before 4 or 5, so this case handles all three
                    // columns in one pass.
                    case 3:
                    case 4:
                    case 5:
                        {
                            {
                                var forEndVar = (short)14;
                                // Rows 0 to 14 of column 5 are recomputed as column 3 minus column
                                // 4. Blank or non-numeric text counts as 0 under Conversion.Val.
                                for (short i = 0, loopTo = forEndVar; i <= loopTo; i = (short)(i + 1))
                                    sprBfCfLosses_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[i, 4].Value));
                            }

                            // Setting the loop variable to 5 makes the for increment move on to
                            // column 6. Columns 4 and 5 therefore never reach the switch on their
                            // own.
                            ColIdx = 5;
                            // This reads row 5 of column 5, which the loop above has just
                            // rewritten, so the loop must run first. Rows 16 and 17 come from
                            // column 3, while rows 5 and 15 come from column 5.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value));
                            }
                            else
                            {
                                double currentCarryForward = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value);
                                // The result is written to row 18 of column 5 only. Row 18 of
                                // columns 3 and 4 is left unchanged.
                                sprBfCfLosses_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) - currentCarryForward);
                            }

                            break;
                        }

                    // Reached only by column 2 and by any column after 10. Both use row 5 as the
                    // limit.
                    default:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value));
                            }
                            else
                            {
                                double currentCarryForward = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value);
                                sprBfCfLosses_Sheet1.Cells[18, ColIdx].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, ColIdx].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, ColIdx].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, ColIdx].Value) - currentCarryForward);
                            }

                            break;
                        }
                }
            }

            // Columns 4 and 5 of row 17 are not part of the total.
            txtLossesOfCrYear.Text = Conversions.ToString(col1AdjLoss + col1d + col2b212 + col3c + col4x + col5h + col6ies);
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            // Index 0 is the first tab, so on it the click does nothing.
            if (TabControl1.SelectedIndex > 0)
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // On the last tab the click does nothing, so SelectTab never gets an index out of
            // range.
            if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
                TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
        }

        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            // Each click flips visibility. Showing also resets the box to a fixed position and
            // size and raises it above sibling controls, so earlier moves are undone.
            if (!grbTenant.Visible)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(85, 168);
                grbTenant.Size = new Size(731, 229);
                grbTenant.BringToFront();
            }
            else
            {
                grbTenant.Visible = false;
            }
        }

        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            // Any pointer movement over this grid records it in TPITRMod1.activeSpread and
            // replaces whatever grid was stored there before.
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            // The Contains check ensures Split returns at least two pieces, so index 1 always
            // exists. Text after a second dash is dropped.
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                // The text before the first dash goes to column 1, and the text between the first
                // and second dash replaces column 0. Example: "12 - Rent" leaves column 1 as "12"
                // and column 0 as "Rent".
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Repeats the KeyDown split. After one split, column 0 holds no dash, so a second run on
        /// the same row changes nothing.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            // Only forward advances add a row. AddRows inserts one row at the index given by
            // NonEmptyRowCount.
            if (e.AdvanceNext == true)
            {
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            // Works on e.Row, the row whose combo closed, not on the active row.
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sWith = rowStr;
                // The order is the reverse of the schedule TR handlers: the part before the dash
                // stays in column 0 and the part after it goes to column 1.
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            // Splitting happens only while the active cell is in column 0, so typing a dash in
            // other columns is left as it is.
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    rowStr = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sWith = rowStr;
                    // Uses the same order as ComboCloseUp, keeping the text before the dash in
                    // column 0.
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            // Also limited to column 0. If KeyDown has already split the cell, no dash remains and
            // nothing happens here.
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    rowStr = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sWith = rowStr;
                    // Unlike the KeyDown handler on this sheet, this puts the part before the dash
                    // in column 1 and the part after it in column 0.
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
                }
            }
        }

        /// <summary>
        /// Splits the dashed entry in column 0 of the active row for this sheet, moving the left
        /// part to column 1 and the right part to column 0, with no check on the active column.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// The same split on key release. It does nothing once column 0 no longer contains a dash.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Same column-1/column-0 split as the other schedule sheets, applied to the active row of
        /// this sheet.
        /// </summary>
        private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Key-release version of the split above. A dash left in the new column-0 text is
        /// impossible, because Split removes every dash.
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Splits column 0 of the active row on its first dash, storing the left part in column 1
        /// and the right part in column 0.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Key-release version of the same split for this sheet.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Same split for this sheet. Any text after a second dash in column 0 is discarded.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Key-release version of the same split for this sheet.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }

        /// <summary>
        /// Same split for this sheet's active row. Only the key-down event is handled here.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string sWith;
            var rowStr = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                rowStr = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sWith = rowStr;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(sWith, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(sWith, "-")[1]);
            }
        }
    }
}
