/*
 * Hides the details panel, then uses the current tag string to decide which summary grid cell gets
 * a figure and which in-memory DataTable is rebuilt from the rows of the details grid. Most
 * branches do four things in turn: write the number typed in the details text box into one fixed
 * cell, clear their table, copy every non-empty details row into it with the assessee number,
 * assessment year and tag, and run the target grid's change handler so dependent figures
 * recalculate. Some branches work the cell value out from the details rows instead: per-column
 * sums keyed by a number in the first details column, a capped deduction, a larger-of-two pick, or
 * a yes/no split. The counter used by most row loops is the form field i, not a local variable.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Click handler that commits the details panel. The switch on the tag has no default, so
        /// an unmatched tag only hides the panel and runs the details change handler.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            // The panel is hidden first and stays hidden whichever branch runs, even if a later
            // step throws.
            grbITRDetails.Visible = false;
            // Runs the details grid's change handler with null sender and args before anything is
            // read. Every branch below sees the grid and text box as that handler leaves them, so
            // the handler has to accept null arguments.
            sprITRDetails_Change(null, null);
            // The tag is a form-level string. It picks both the target grid cell and the DataTable
            // to refill, so it has to be set to one of the case labels before this button is
            // pressed.
            string str = ITRDetailsTag;
            // Matching is an exact, case-sensitive C# string switch. "ltcg_land" would match
            // nothing.
            switch (str)
            {
                // Puts per-column improvement costs into row 8 of the land grid and keeps the
                // detail rows in their table. Each detail row's first column says which land
                // column (1-based from grid column 4) it belongs to.
                case "LTCG_Improve":
                    {
                        // Grid columns 0 to 3 are skipped. Land entries start at column 4. The
                        // checked cast to short throws OverflowException if the grid ever had more
                        // than 32767 columns.
                        short lastCol = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
                        // Column 4 pairs with detail key 1, column 5 with key 2, and so on,
                        // because the match below compares the key with col minus 3.
                        for (short col = 4; col <= lastCol; col = checked((short)(col + 1)))
                        {
                            // Two running totals per land column: one from detail column 3 and one
                            // from detail column 1. Which one is kept depends on the date test
                            // further down.
                            double indexedCost = 0.0;
                            double plainCost = 0.0;
                            // The row bound is read again for every column. With an empty details
                            // grid it is -1, the inner loop never runs, and both totals stay 0.
                            short lastDetailRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
                            for (short index = 0; index <= lastDetailRow; index = checked((short)(index + 1)))
                            {
                                // Binary (non-text) object comparison of the key cell with col
                                // minus 3. Example: rows keyed 1, 2, 1 with column-3 values 70000,
                                // 5000, 26000 give column 4 an indexed total of 96000.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[index, 0].Value, checked(col - 3), false))
                                {
                                    // Conversion.Val reads only the leading numeric part, so
                                    // "1200abc" adds 1200 and a non-numeric cell adds 0 instead of
                                    // throwing.
                                    indexedCost += Conversion.Val(sprITRDetails_Sheet1.Cells[index, 3].Value);
                                    plainCost += Conversion.Val(sprITRDetails_Sheet1.Cells[index, 1].Value);
                                }
                            }
                            // The column-3 total is written first as the default. It stays in
                            // place whenever row 16 of this column holds no valid date.
                            sprLTCGLand_Sheet1.Cells[8, (int)col].Value = (object)indexedCost;
                            // Only a date-shaped text in row 16 can switch the figure. A blank or
                            // malformed cell leaves the value written just above.
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, (int)col].Text))
                            {
                                // A date in row 16 on or after the fixed cutoff switches the cell
                                // to the column-1 total. An earlier date keeps the column-3 total.
                                // Example: plain 100000 and indexed 180000 give 100000 on or after
                                // the cutoff, 180000 before it.
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, (int)col].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                    sprLTCGLand_Sheet1.Cells[8, (int)col].Value = (object)plainCost;
                                else
                                    sprLTCGLand_Sheet1.Cells[8, (int)col].Value = (object)indexedCost;
                            }
                        }
                        // The table is cleared before refilling, so pressing the button again
                        // replaces the earlier rows rather than adding duplicates.
                        dtLTCG_Improve.Clear();
                        // Zero non-empty rows give -1, so the table is left empty.
                        // NonEmptyRowCount counts up to the last used row, so blank rows in
                        // between are still copied.
                        short lastRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
                        for (short rowIndex = 0; rowIndex <= lastRow; rowIndex = checked((short)(rowIndex + 1)))
                        {
                            // NewRow only creates a row with this table's schema. It is not part
                            // of the table until Rows.Add at the end of the loop body.
                            DataRow row = dtLTCG_Improve.NewRow();
                            // Every stored row carries the current assessee number and assessment
                            // year from the shared module, so rows can be tied back to the return
                            // being edited.
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            // The tag is stored as the description, which records which detail
                            // panel produced the row.
                            row["Description"] = (object)ITRDetailsTag;
                            // Key and amount columns are stored as numbers through Val, while
                            // column 2 keeps its display text. Anything the user typed that is not
                            // numeric becomes 0.
                            row["Col1"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[(int)rowIndex, 0].Value);
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[(int)rowIndex, 1].Value);
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[(int)rowIndex, 2].Text;
                            row["Col4"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[(int)rowIndex, 3].Value);
                            // This branch stamps its rows with a different ITR type literal than
                            // most branches in this handler, which use "ITR-6".
                            row["ITRType"] = (object)"ITR-2";
                            dtLTCG_Improve.Rows.Add(row);
                        }
                        // Runs the land grid's change handler so totals depending on row 8
                        // recalculate from the new figures.
                        sprLTCGLand_Change(null, null);
                        break;
                    }
                // Copies the nine land-detail columns into their table as display text, with no
                // conversion and no summary cell update.
                case "LTCG_Land":
                    {
                        // The old rows are cleared so that only the current grid content remains
                        // in the table.
                        dtLTCG_Land.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        // The form field i drives the loop, so after this branch i holds lastRow
                        // plus one.
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtLTCG_Land.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            // All nine columns are stored as Text, so numeric and date cells are
                            // kept exactly as they are formatted in the grid, not as numbers.
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = (object)sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = (object)sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = (object)sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = (object)sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = (object)sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // This branch runs no change handler, so nothing on the land grid
                            // recalculates from these rows here.
                            row["ITRType"] = (object)"ITR-6";
                            dtLTCG_Land.Rows.Add(row);
                        }
                        break;
                    }
                // Puts the larger of the first detail row's two values into row 1, column 4 of the
                // short-term grid, and keeps both values in fields.
                case "STCG_2a":
                    {
                        // Larger-of-two pick. Example: first row holding 800 and 650 writes 800.
                        // With equal values the second is written, which is the same number.
                        sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)))));
                        // Cleared before refilling so repeated presses do not stack rows.
                        dtSTCG_2a.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtSTCG_2a.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            // Field holding the first detail row's column-0 value, available to
                            // other code of the form after this handler returns.
                            dblSTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            // Companion field holding the first detail row's column-1 value.
                            dblSTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            row["ITRType"] = (object)"ITR-6";
                            dtSTCG_2a.Rows.Add(row);
                        }
                        // Recalculates the short-term grid so figures derived from row 1, column 4
                        // pick up the new value.
                        sprSTCG_Change(null, null);
                        break;
                    }
                // Same larger-of-two pick as the short-term case, written to row 1, column 4 of
                // the long-term grid and kept in the long-term fields.
                case "LTCG_2a":
                    {
                        // Example: first detail row with 1200 and 1500 writes 1500 to the
                        // long-term grid.
                        sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)))));
                        dtLTCG_2a.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtLTCG_2a.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dblLTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            // Col2 here is stored as the cell's display text, while the matching
                            // short-term branch stores a number.
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[0, 1].Text;
                            // The numeric value of the same cell still goes into the field through
                            // Val, whatever the stored text looks like.
                            dblLTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            row["ITRType"] = (object)"ITR-3";
                            dtLTCG_2a.Rows.Add(row);
                        }
                        // Long-term grid recalculation after the new cell value is in place.
                        sprLTCG_Change(null, null);
                        break;
                    }
                // Deduction cases from here on write a capped value: the smaller of the typed
                // amount and the grid cell that supplies the limit. They neither touch a DataTable
                // nor call a change handler.
                case "LTCG_2dDed":
                    // Row 4 gets the smaller of the typed value and row 3. Example: typed 500 with
                    // row 3 at 300 writes 300. Typed 200 writes 200.
                    sprLTCG_Sheet1.Cells[4, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // Same cap, with row 13 limiting the value written to row 14.
                case "LTCG_3dDed":
                    sprLTCG_Sheet1.Cells[14, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // Same cap, with row 23 limiting row 24.
                case "LTCG_4dDed":
                    sprLTCG_Sheet1.Cells[24, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[23, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[23, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // The cap for row 39 comes from row 37, two rows above, not the row directly
                // above.
                case "LTCG_5eDed":
                    sprLTCG_Sheet1.Cells[39, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[37, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[37, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // Row 42 caps the value written to row 43.
                case "LTCG_6bDed":
                    sprLTCG_Sheet1.Cells[43, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // Row 57 caps the value written to row 58.
                case "LTCG_7dDed":
                    sprLTCG_Sheet1.Cells[58, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[57, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[57, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // The cap for row 73 is read from row 71.
                case "LTCG_8eDed":
                    sprLTCG_Sheet1.Cells[73, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[71, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                    break;
                // Also rebuilds its own detail table and recalculates the long-term grid, unlike
                // the other deduction cases.
                case "LTCG_9dDed":
                    {
                        sprLTCG_Sheet1.Cells[103, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[103, 4].Value)), RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[103, 4].Value))), RuntimeHelpers.GetObjectValue(Conversion.Val(txtITRDetails.Text))));
                        // Cleared first so the table mirrors only the current details grid.
                        dtLTCG_9dDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtLTCG_9dDed.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // The amount is converted from the cell's Text rather than its Value.
                            // Val gives the same number either way for plain numeric input.
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtLTCG_9dDed.Rows.Add(row);
                        }
                        // Recalculation runs after the table is refilled, so anything reading the
                        // table during the change sees the new rows.
                        sprLTCG_Change(null, null);
                        break;
                    }
                // Splits detail amounts by a yes/no flag into two cells of row 108 on the
                // long-term grid and stores every row.
                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[108, 4].Value = (object)Conversion.Val(txtITRDetails.Text);
                        // Running totals for the flag split. Both start at 0, so an empty grid
                        // writes 0 to both cells.
                        double totalYes = 0.0;
                        double totalNo = 0.0;
                        dtLTCG_DeemedInc.Clear();
                        // The bound is taken once, before the loop, from the non-empty row count.
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtLTCG_DeemedInc.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            // Three amount columns are converted with Val. The first two columns
                            // and the flag keep their text.
                            row["Col3"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["Col4"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            row["Col5"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            row["Col6"] = (object)sprITRDetails_Sheet1.Cells[i, 5].Text;
                            // Ordinal, case-sensitive match: only exactly "Yes" counts as yes.
                            // "yes", "YES" or a blank all go to the other total. Example: 100 Yes,
                            // 40 No, 60 blank gives yes 100, other 100.
                            if (Operators.CompareString(sprITRDetails_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                                totalYes += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            else
                                totalNo += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            row["ITRType"] = (object)"ITR-6";
                            dtLTCG_DeemedInc.Rows.Add(row);
                        }
                        // The yes total replaces whatever was written to this cell at the start of
                        // the branch.
                        sprLTCG_Sheet1.Cells[108, 4].Value = (object)totalYes;
                        // The remainder goes to the next column of the same row.
                        sprLTCG_Sheet1.Cells[108, 5].Value = (object)totalNo;
                        break;
                    }
                // Matched but empty: only the prelude runs (hide, details change handler). No cell
                // or table changes.
                case "LTCG_DTAA":
                    break;
                // Writes per-column deduction totals into row 12 of the land grid as button cells,
                // then stores the detail rows.
                case "LTCG_LandDed":
                    {
                        // Columns from 4 on are land entries. Detail key 1 maps to column 4, as in
                        // the improvement case.
                        short lastCol = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
                        for (short col = 4; col <= lastCol; col = checked((short)(col + 1)))
                        {
                            // A new button cell type is made for each column, so every cell keeps
                            // its own caption instead of sharing one object whose caption the last
                            // column would set.
                            ButtonCellType buttonCellType = new ButtonCellType();
                            double total = 0.0;
                            // An empty details grid gives -1, so every column's total stays 0 and
                            // gets the "Details" caption.
                            short lastDetailRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
                            for (short index = 0; index <= lastDetailRow; index = checked((short)(index + 1)))
                            {
                                // Key matched with a binary object comparison. Amounts come from
                                // detail column 2.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[index, 0].Value, checked(col - 3), false))
                                    total += Conversion.Val(sprITRDetails_Sheet1.Cells[index, 2].Value);
                            }
                            // Exact zero test. Entries that cancel out, such as 500 and -500, also
                            // show as zero.
                            if (total == 0.0)
                            {
                                // A zero column shows the caption "Details" and holds the value 0,
                                // so the button still invites entry.
                                buttonCellType.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, (int)col].CellType = buttonCellType;
                                sprLTCGLand_Sheet1.Cells[12, (int)col].Value = (object)0;
                            }
                            else
                            {
                                // A non-zero total is shown as the button caption and stored as
                                // the value. Example: keys 1, 1 with 3000 and 2000 caption column
                                // 4 "5000".
                                buttonCellType.Text = Conversions.ToString(total);
                                sprLTCGLand_Sheet1.Cells[12, (int)col].CellType = buttonCellType;
                                sprLTCGLand_Sheet1.Cells[12, (int)col].Value = (object)total;
                            }
                        }
                        // Table cleared and refilled after the cells are set, from the same detail
                        // rows.
                        dtLTCG_LandDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtLTCG_LandDed.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            // Key and description are stored as text here. Only the amount in
                            // column 2 is converted.
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = (object)"ITR-6";
                            dtLTCG_LandDed.Rows.Add(row);
                        }
                        // Runs the land grid's change handler after row 12 changes so dependent
                        // totals update.
                        sprLTCGLand_Change(null, null);
                        break;
                    }
                // Writes the typed total to row 52, column 4 of the short-term grid and stores the
                // deemed-gain detail rows. This branch runs no change handler.
                case "STCG_DeemedCG":
                    {
                        // Val of the text box: a blank box writes 0, and "1500.50" writes 1500.5.
                        sprSTCG_Sheet1.Cells[52, 4].Value = (object)Conversion.Val(txtITRDetails.Text);
                        // Cleared before refill so pressing again does not duplicate rows.
                        dtSTCG_DeemedCG.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtSTCG_DeemedCG.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Columns 3 and 4 are the numeric ones, converted from display text.
                            // The first three columns stay text.
                            row["Col4"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            row["Col5"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtSTCG_DeemedCG.Rows.Add(row);
                        }
                        // The short-term grid is not recalculated here, so totals depending on row
                        // 52 change only when something else triggers that handler.
                        break;
                    }
                // Typed total goes to row 49, column 4 of the short-term grid. The details are
                // kept as description and amount pairs.
                case "STCG_6FDed":
                    {
                        // The text box value is written straight in, not summed from the rows. It
                        // is up to the details panel to keep the two consistent.
                        sprSTCG_Sheet1.Cells[49, 4].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtSTCG_6FDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtSTCG_6FDed.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtSTCG_6FDed.Rows.Add(row);
                        }
                        break;
                    }
                // Short-term counterpart of the land copy: nine text columns, no cell update and
                // no recalculation.
                case "STCG_Land":
                    {
                        // Rows replaced, not appended.
                        dtSTCG_Land.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtSTCG_Land.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = (object)sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = (object)sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = (object)sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = (object)sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = (object)sprITRDetails_Sheet1.Cells[i, 8].Text;
                            row["ITRType"] = (object)"ITR-6";
                            dtSTCG_Land.Rows.Add(row);
                        }
                        break;
                    }
                // Short-term version of the land deduction: per-column totals go into row 11 of
                // the short-term land grid as button cells.
                case "STCG_LandDed":
                    {
                        // Column 4 onward, keyed 1-based as in the long-term version. The checked
                        // short cast throws past 32767 columns.
                        short lastCol = checked((short)(sprSTCGLand_Sheet1.ColumnCount - 1));
                        for (short col = 4; col <= lastCol; col = checked((short)(col + 1)))
                        {
                            ButtonCellType buttonCellType = new ButtonCellType();
                            double total = 0.0;
                            short lastDetailRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
                            for (short index = 0; index <= lastDetailRow; index = checked((short)(index + 1)))
                            {
                                // Unlike the long-term version, both sides compare as numbers
                                // through Val, so a key stored as text "1" still matches column 4,
                                // and a blank key (0) matches no column.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[index, 0].Value) == checked(col - 3))
                                    total += Conversion.Val(sprITRDetails_Sheet1.Cells[index, 2].Value);
                            }
                            // A zero total restores the "Details" caption with value 0. Any other
                            // total becomes the caption.
                            if (total == 0.0)
                            {
                                buttonCellType.Text = "Details";
                                // Row 11 here, whereas the long-term land grid uses row 12.
                                sprSTCGLand_Sheet1.Cells[11, (int)col].CellType = buttonCellType;
                                sprSTCGLand_Sheet1.Cells[11, (int)col].Value = (object)0;
                            }
                            else
                            {
                                buttonCellType.Text = Conversions.ToString(total);
                                sprSTCGLand_Sheet1.Cells[11, (int)col].CellType = buttonCellType;
                                sprSTCGLand_Sheet1.Cells[11, (int)col].Value = (object)total;
                            }
                        }
                        // The table is rebuilt after the cells are set, using the same detail
                        // rows.
                        dtSTCG_LandDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtSTCG_LandDed.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            // The key is stored as a number here, while the long-term land
                            // deduction stores it as text.
                            row["Col1"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = (object)"ITR-6";
                            dtSTCG_LandDed.Rows.Add(row);
                        }
                        // Recalculates the short-term land grid after row 11 changes.
                        sprSTCGLand_Change(null, null);
                        break;
                    }
                // Balance sheet other-reserves breakdown. The typed total goes to row 14, column 5
                // and the rows are kept. No recalculation is called.
                case "BS_OthReserve":
                    {
                        // Val turns a blank or non-numeric box into 0 rather than failing.
                        sprBalanceSheet_Sheet1.Cells[14, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtBS_OthReserve.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtBS_OthReserve.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtBS_OthReserve.Rows.Add(row);
                        }
                        break;
                    }
                // Trading account other-revenue breakdown for the non-individual layout, which
                // uses column 6.
                case "PL_TR_OOR":
                    {
                        // Row 4, column 6 of the trading grid takes the typed total.
                        sprTrading_Sheet1.Cells[4, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_TR_OOR.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Each row keeps a description and an amount. Amount text that is not
                            // numeric is stored as 0.
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_TR_OOR.Rows.Add(row);
                        }
                        // Recalculates the trading grid so totals depending on row 4 update.
                        sprTrading_Change(null, null);
                        break;
                    }
                // Same breakdown for the individual trading grid, which keeps its amounts in
                // column 5.
                case "PLIAS_TR_OOR":
                    {
                        // Same row 4 as the other layout, one column to the left.
                        spr_Trading_Ind_Sheet1.Cells[4, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_OOR.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_TR_OOR.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(row);
                        }
                        // Recalculates the individual trading grid.
                        spr_Trading_Ind_Change(null, null);
                        break;
                    }
                // Trading direct-expense breakdown, row 25, column 6.
                case "PL_TR_ODE":
                    {
                        // The typed total is written before the rows are stored and the grid
                        // recalculated.
                        sprTrading_Sheet1.Cells[25, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_TR_ODE.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_TR_ODE.Rows.Add(row);
                        }
                        sprTrading_Change(null, null);
                        break;
                    }
                // Individual-layout counterpart: row 25, column 5.
                case "PLIAS_TR_ODE":
                    {
                        // Column 5 is the amount column of the individual trading grid.
                        spr_Trading_Ind_Sheet1.Cells[25, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_ODE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_TR_ODE.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(row);
                        }
                        spr_Trading_Ind_Change(null, null);
                        break;
                    }
                // Profit and loss breakdown written to row 12, column 6 of the non-individual
                // grid.
                case "PL_AOI":
                    {
                        // Typed total goes in first. The change handler at the end recalculates
                        // from it.
                        sprPLAccount_Sheet1.Cells[12, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_AOI.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_AOI.Rows.Add(row);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }
                // Individual profit and loss counterpart, written to row 12, column 5.
                case "PLIAS_AOI":
                    {
                        // Individual grid amounts sit in column 5, as in the other individual
                        // branches.
                        sprIndPL_Sheet1.Cells[12, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_AOI.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_AOI.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_AOI.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Other-expenses breakdown, row 82, column 6 of the non-individual profit and loss
                // grid.
                case "PL_OthEx":
                    {
                        // The typed total, not a sum of the rows, is what the grid shows.
                        sprPLAccount_Sheet1.Cells[82, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_OthEx.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_OthEx.Rows.Add(row);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }
                // Individual counterpart at row 82, column 5.
                case "PLIAS_OthEx":
                    {
                        // Row numbers match the non-individual grid for this item. Only the column
                        // differs.
                        sprIndPL_Sheet1.Cells[82, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthEx.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_OthEx.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_OthEx.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Bad-debt breakdown at row 83, column 6.
                case "PL_BadD":
                    {
                        // Stored rows use the usual description and amount pair.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_BadD.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_BadD.Rows.Add(row);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }
                // Individual counterpart at row 83, column 5.
                case "PLIAS_BadD":
                    {
                        // Written before the table is rebuilt. The change handler runs last.
                        sprIndPL_Sheet1.Cells[83, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_BadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_BadD.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_BadD.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Other bad-debt breakdown at row 84, column 6. It keeps a ten-column detail row.
                case "PL_OthBadD":
                    {
                        // The typed total goes to the cell. The ten detail columns are stored
                        // separately below.
                        sprPLAccount_Sheet1.Cells[84, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_OthBadD.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = (object)sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = (object)sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = (object)sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = (object)sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = (object)sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // Only the tenth column is numeric. The first nine are stored as
                            // display text.
                            row["Col10"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Value);
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_OthBadD.Rows.Add(row);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }
                // Individual counterpart at row 84, column 5, with the same ten-column rows.
                case "PLIAS_OthBadD":
                    {
                        sprIndPL_Sheet1.Cells[84, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthBadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_OthBadD.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = (object)sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = (object)sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = (object)sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = (object)sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = (object)sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // Converted from Text here rather than from Value. Val gives the same
                            // number for numeric input.
                            row["Col10"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Breakdown written to row 109, column 6 of the non-individual profit and loss
                // grid, with five columns per detail row.
                case "PL_44AE":
                    {
                        // This item sits at row 109 here and at row 127 in the individual grid, so
                        // the two layouts differ for it.
                        sprPLAccount_Sheet1.Cells[109, 6].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPL_44AE.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Column 4 is the only numeric field. The other four stay text.
                            row["Col4"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["ITRType"] = (object)"ITR-6";
                            dtPL_44AE.Rows.Add(row);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }
                // Individual counterpart, written to row 127, column 5.
                case "PLIAS_44AE":
                    {
                        // Row 127 is used here, not 109 as in the non-individual grid.
                        sprIndPL_Sheet1.Cells[127, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_44AE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_44AE.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            row["Col5"] = (object)sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_44AE.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Individual profit and loss item at row 115, column 5. It has no non-individual
                // counterpart in this handler.
                case "PLIAS_ItemsNotRecls":
                    {
                        // Typed total first, then the table, then recalculation.
                        sprIndPL_Sheet1.Cells[115, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsNotRecls.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_ItemsNotRecls.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Individual profit and loss item at row 123, column 5, handled like the one
                // above.
                case "PLIAS_ItemsRecls":
                    {
                        // Same description and amount row shape as the previous branch.
                        sprIndPL_Sheet1.Cells[123, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsRecls.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtPLIAS_ItemsRecls.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(row);
                        }
                        sprIndPL_Change(null, null);
                        break;
                    }
                // Business schedule breakdown written to row 30, column 5 of the schedule grid.
                case "BP_Exempt":
                    {
                        // Val of the text box means a blank entry clears the cell to 0.
                        sprSchBP_Sheet1.Cells[30, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtBP_Exempt.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtBP_Exempt.Rows.Add(row);
                        }
                        sprSchBP_Change(null, null);
                        break;
                    }
                // Business schedule breakdown at row 6, column 5 of the same grid.
                case "BP_IncCredited":
                    {
                        // Written before the schedule's change handler runs at the end of the
                        // branch.
                        sprSchBP_Sheet1.Cells[6, 5].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtBP_IncCredited.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtBP_IncCredited.Rows.Add(row);
                        }
                        sprSchBP_Change(null, null);
                        break;
                    }
                // Breakdown for the grid whose amounts sit in column 2, written to row 7.
                case "OL_Sale":
                    {
                        // Column 2 holds the amounts on this grid, unlike the profit and loss
                        // grids.
                        sprOL_Sheet1.Cells[7, 2].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtOL_Sale.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtOL_Sale.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtOL_Sale.Rows.Add(row);
                        }
                        sprOL_Change(null, null);
                        break;
                    }
                // Same grid, row 9, with a third text column kept per detail row.
                case "OL_RecOth":
                    {
                        // The typed total is written once. The details go only to the table.
                        sprOL_Sheet1.Cells[9, 2].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtOL_RecOth.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtOL_RecOth.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            // Third detail column stored as text, after the converted amount.
                            row["Col3"] = (object)sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["ITRType"] = (object)"ITR-6";
                            dtOL_RecOth.Rows.Add(row);
                        }
                        sprOL_Change(null, null);
                        break;
                    }
                // Same grid, row 17, stored as description and amount pairs.
                case "OL_Payment":
                    {
                        // Row 17, column 2 takes the typed total.
                        sprOL_Sheet1.Cells[17, 2].Value = (object)Conversion.Val(txtITRDetails.Text);
                        dtOL_Payment.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow row = dtOL_Payment.NewRow();
                            row["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            row["AY"] = (object)TPITRMod1.strAY;
                            row["Description"] = (object)ITRDetailsTag;
                            row["Col1"] = (object)sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = (object)Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = (object)"ITR-6";
                            dtOL_Payment.Rows.Add(row);
                        }
                        // Each branch on this grid ends with its change handler, so every figure
                        // derived from rows 7, 9 and 17 is recalculated after an update.
                        sprOL_Change(null, null);
                        break;
                    }
            }
        }
    }
}
