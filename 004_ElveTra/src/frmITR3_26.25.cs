/*
 * Recalculates a losses grid and handles the form's navigation buttons, a panel toggle and several
 * data-entry grids. sprBfCfLosses_Change fills row 19 of each column and then writes the row 18
 * total into txtLossesOfCrYear. The Prev and Next buttons step through TabControl1, and the tenant
 * button shows or hides grbTenant. On the other grids, key and combo handlers split a column 0
 * entry of the form "X - Y" into two cells. The handlers share no state with each other, apart
 * from the static TPITRMod1.activeSpread that the mouse-move handler writes.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System.Linq;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Rebuilds row 19 of every column from column 2 onward. The result is row16 + row18 -
        /// max(row17, cap), where the cap row depends on the column. Conversion.Val reads the
        /// leading number of a cell, so blank or non-numeric cells count as 0.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
        {
            // Both the bound and the loop counter are short, and the casts are checked, so a
            // ColumnCount above 32768 throws OverflowException. The loop bound is inclusive, so
            // the last column is processed.
            short lastColumn = checked((short)(this.sprBfCfLosses_Sheet1.ColumnCount - 1));
            short column = 2;
            while ((int)column <= (int)lastColumn)
            {
                short columnCase = column;
                // Columns 6 and 10 take their cap from row 12. Columns 7, 8 and 9, and all
                // remaining columns except 3 to 5, take it from row 0 or row 8 in the branches
                // below.
                if (columnCase == 6 || columnCase == 10)
                {
                    // When row 17 exceeds the cap, row 17 itself is subtracted. For example, row16
                    // = 1000, row17 = 300, row18 = 50 and row12 = 200 give 1000 - 300 + 50 = 750.
                    if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[12, (int)column].Value))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value));
                    }
                    else
                    {
                        // Subtracting remaining (cap - row17) cancels the row 17 term, so the
                        // result is row16 + row18 - cap. With row12 = 500 and the same other
                        // values, remaining = 200 and the result is 1000 - 300 + 50 - 200 = 550. A
                        // tie (row17 == cap) lands here and gives the same value as the other
                        // branch.
                        double remaining = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[12, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value);
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value) - remaining);
                    }
                }
                else if (columnCase == 7)
                {
                    // Column 7 is the only column whose cap comes from row 0.
                    if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[0, (int)column].Value))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value));
                    }
                    else
                    {
                        double remaining = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[0, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value);
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value) - remaining);
                    }
                }
                else if (columnCase == 8 || columnCase == 9)
                {
                    // Columns 8 and 9 use row 8 as the cap. The formula matches the catch-all
                    // branch below.
                    if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value));
                    }
                    else
                    {
                        double remaining = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value);
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value) - remaining);
                    }
                }
                else if (columnCase != 3 && columnCase != 4 && columnCase != 5)
                {
                    // This branch covers column 2 and every column above 10, all capped by row 8.
                    // Columns 3, 4 and 5 are excluded and handled together in the final branch.
                    if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value));
                    }
                    else
                    {
                        double remaining = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value);
                        this.sprBfCfLosses_Sheet1.Cells[19, (int)column].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)column].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, (int)column].Value) - remaining);
                    }
                }
                else
                {
                    // Only column 3 reaches this branch, because the jump below skips columns 4
                    // and 5. Rows 0 to 15 of column 5 become column 3 minus column 4; for example,
                    // 800 and 300 give 500.
                    short row = 0;
                    do
                    {
                        this.sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[(int)row, 3].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[(int)row, 4].Value));
                        row = checked((short)unchecked(row + 1));
                    }
                    while ((int)row <= 15);
                    // Setting the counter to 5 means the increment at the end of the loop moves
                    // straight to column 6, so columns 4 and 5 are never visited on their own. Row
                    // 19 of column 4 is never written.
                    column = 5;
                    // This branch mixes columns: rows 17 and 18 come from column 3, while the cap
                    // (row 8) and row 16 come from column 5. The row 8 value here is the one just
                    // recomputed in the row loop above.
                    if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value))
                    {
                        this.sprBfCfLosses_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 3].Value));
                    }
                    else
                    {
                        // As in the other branches, the else result reduces to row16(col 5) +
                        // row18(col 3) - row8(col 5).
                        double remaining = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value);
                        this.sprBfCfLosses_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)column].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 3].Value) - remaining);
                    }
                }
                // This is a checked short increment. Reaching 32767 as lastColumn would overflow
                // here rather than end the loop.
                column = checked((short)unchecked(column + 1));
            }
            // Sums row 18 of columns 2, 3 and 6 to 10, leaving out columns 4 and 5. The total is
            // written as text through Conversions.ToString of the double.
            this.txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 6].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 7].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 8].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 9].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 10].Value));
        }
        /// <summary>
        /// Moves one tab back. The guard keeps the index from going below 0, so on the first tab
        /// nothing happens.
        /// </summary>
        private void btnPrev_Click(object eventSender, EventArgs eventArgs)
        {
            if (this.TabControl1.SelectedIndex > 0)
            {
                this.TabControl1.SelectTab(checked(this.TabControl1.SelectedIndex - 1));
            }
        }
        /// <summary>
        /// Moves one tab forward. The guard stops at TabCount - 1, so on the last tab nothing
        /// happens.
        /// </summary>
        private void btnNext_Click(object eventSender, EventArgs eventArgs)
        {
            if (this.TabControl1.SelectedIndex < checked(this.TabControl1.TabCount - 1))
            {
                this.TabControl1.SelectTab(checked(this.TabControl1.SelectedIndex + 1));
            }
        }
        /// <summary>
        /// Toggles grbTenant. Each time the panel is shown, its position and size are reset and it
        /// is raised above sibling controls so it is not hidden behind them.
        /// </summary>
        private void btnTenantDetails_Click(object eventSender, EventArgs eventArgs)
        {
            if (!this.grbTenant.Visible)
            {
                this.grbTenant.Visible = true;
                this.grbTenant.Location = new Point(85, 168);
                this.grbTenant.Size = new Size(731, 229);
                this.grbTenant.BringToFront();
            }
            else
            {
                // Hiding only clears Visible. The location and size are reapplied on the next
                // show.
                this.grbTenant.Visible = false;
            }
        }
        /// <summary>
        /// Each mouse movement over this grid stores it in the static TPITRMod1.activeSpread field,
        /// which the rest of the program can read.
        /// </summary>
        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchdFSI;
        }
        /// <summary>
        /// When column 0 of the active row holds a dash, the text before the first dash goes to
        /// column 1 and the text after it goes to column 0, both trimmed. For example, "A - B"
        /// gives column 1 = "A" and column 0 = "B". Any text after a second dash is dropped. The
        /// row is taken from ActiveRowIndex whatever the active column is.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                // Both pieces come from the saved input, so overwriting column 0 on the next line
                // does not affect this read. After the split, column 0 holds no dash, so repeated
                // key events leave it unchanged.
                this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// This repeats the KeyDown split on key release. Because the first split removes every
        /// dash from column 0, only one of the two handlers changes the row.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchdTR_Sheet1.Cells[this.sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// When the grid reports a forward advance, one blank row is added at index
        /// NonEmptyRowCount. This places the new row after the rows the sheet counts as non-empty.
        /// </summary>
        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprITR2SchdFSI_Sheet1.AddRows(this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }
        /// <summary>
        /// Uses e.Row, the row whose combo closed, rather than the active row. The split runs in
        /// the opposite direction to the other grids: the text before the dash stays in column 0
        /// and the text after it goes to column 1.
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Acts only while column 0 is the active column. Like the combo handler, it keeps the part
        /// before the dash in column 0 and moves the part after it to column 1.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            if (this.sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string input = "";
                if (this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    input = this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                    this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
                }
            }
        }
        /// <summary>
        /// This handler is also limited to column 0, but it splits the other way round: the part
        /// before the dash goes to column 1 and the part after it goes to column 0. If KeyDown has
        /// already split the cell, column 0 has no dash and this does nothing.
        /// </summary>
        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            if (this.sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string input = "";
                if (this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    input = this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                    this.sprITR2SchdFSI_Sheet1.Cells[this.sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
                }
            }
        }
        /// <summary>
        /// Same split as sprITR2SchdTR: the text before the dash goes to column 1 and the text
        /// after it stays in column 0, with no check on the active column.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Key-release counterpart of the handler above. It has no effect once column 0 no longer
        /// contains a dash.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Splits column 0 of the active row on its first dash: the first piece goes to column 1
        /// and the second to column 0. This is idempotent after the first run.
        /// </summary>
        private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Repeats the split on key release. An "A -" entry leaves column 0 empty and puts "A" in
        /// column 1.
        /// </summary>
        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Same dash split for this grid: the code before the dash moves to column 1 and the
        /// remainder stays in column 0.
        /// </summary>
        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Key-release counterpart. It runs for whatever column is active, reading and writing only
        /// columns 0 and 1 of the active row.
        /// </summary>
        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Same dash split as the other grids. The trimmed text before the first dash goes to
        /// column 1 and the trimmed text after it goes to column 0.
        /// </summary>
        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Key-release counterpart. After one split, column 0 contains no dash, so later events
        /// leave the row unchanged.
        /// </summary>
        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// Key-down split for this grid, identical in direction to the other grids except
        /// sprITR2SchdFSI: the text before the dash goes to column 1 and the text after it goes to
        /// column 0.
        /// </summary>
        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string input = "";
            if (this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                input = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[0]);
                this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(input, "-", -1, CompareMethod.Binary)[1]);
            }
        }
    }
}
