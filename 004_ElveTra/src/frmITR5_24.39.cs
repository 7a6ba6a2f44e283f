/*
 * Copies what the user entered in the shared details grid (sprITRDetails) back into the main
 * schedule sheets and into one DataTable per section, choosing the target by the string in
 * ITRDetailsTag. The click handler hides the details group box and runs the grid's change handler
 * before reading anything from it. Most cases then write a total into a fixed cell of a target
 * sheet, taken either from txtITRDetails or from per-column sums of the grid. They then rebuild
 * the section's DataTable with one row per grid row, stamped with TPITRMod1.intAssesseeNo,
 * TPITRMod1.strAY, the tag and an ITRType label. Many cases finish by calling the target sheet's
 * change handler, so it runs only after both the sheet cell and the table hold the new values.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        /// <summary>
        /// Dispatches on ITRDetailsTag, which holds an exact string. C# matches string cases with
        /// an ordinal, case-sensitive compare, so a tag with no matching case only hides the panel
        /// and runs the grid's change handler.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            // Hides the details panel first, so it is already closed while the sheets below are
            // updated.
            grbITRDetails.Visible = false;
            // Passes null for both sender and e, so sprITRDetails_Change must not rely on either
            // argument. It runs before any grid cell or txtITRDetails is read below.
            sprITRDetails_Change(null, null);

            switch (ITRDetailsTag)
            {
                case "LTCG_Improve":

                    // Every sheet column from index 4 to the last gets a total of the grid rows
                    // whose first cell equals col - 3. For example, column 4 collects rows tagged
                    // 1 and column 5 collects rows tagged 2.
                    for (int col = 4; col <= sprLTCGLand_Sheet1.ColumnCount - 1; col++)
                    {
                        // The sum is reset for each column, so a column with no matching grid rows
                        // gets 0 rather than the previous column's total.
                        double sum = 0;

                        // Only grid rows 0 through NonEmptyRowCount - 1 are scanned. The same
                        // bound limits every copy loop below.
                        for (int j = 0; j <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Compares the cell's object value with the integer col - 3 using
                            // Visual Basic equality rules, with binary (not text) comparison for
                            // strings. A cell holding 2 matches when col is 5.
                            if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, col - 3, false) == true)
                            {
                                // Val returns 0 for an empty or non-numeric cell, so such rows add
                                // nothing. It reads only the leading number, so "12abc" adds 12.
                                sum = sum + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Value);
                            }
                        }

                        // Row 9 of sprLTCGLand receives each column's total. It is written before
                        // sprLTCGLand_Change runs at the end of this case.
                        sprLTCGLand_Sheet1.Cells[9, col].Value = sum;
                    }

                    // Clearing first makes the table hold exactly the grid's current rows, so rows
                    // deleted from the grid are dropped from the table as well.
                    dtLTCG_Improve.Clear();

                    // Builds one DataRow for each grid row in the scanned range.
                    for (int i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        // NewRow takes the table's schema, so every column name assigned below
                        // must exist in dtLTCG_Improve or the indexer throws.
                        DataRow drLTCG_Improve = dtLTCG_Improve.NewRow();
                        {
                            var withBlock2 = drLTCG_Improve;
                            // Every row carries the assessee number and AY from TPITRMod1 plus the
                            // tag, which ties the row to its owner and section.
                            withBlock2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock2["AY"] = TPITRMod1.strAY;
                            withBlock2["Description"] = ITRDetailsTag;
                            // Col1, Col2 and Col4 store numbers through Val, while Col3 keeps the
                            // cell's displayed text.
                            withBlock2["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            withBlock2["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            withBlock2["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            withBlock2["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            withBlock2["ITRType"] = "ITR-3";
                        }

                        // The row joins the table only after all its fields are set.
                        dtLTCG_Improve.Rows.Add(drLTCG_Improve);
                    }

                    // Runs after both the row-9 totals and the table are updated, so the handler
                    // sees the new values.
                    sprLTCGLand_Change(null, null);
                    break;

                case "LTCG_Land":

                    // This case writes no sheet total and calls no change handler. It only
                    // rebuilds dtLTCG_Land from the grid.
                    dtLTCG_Land.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drLTCG_Land = dtLTCG_Land.NewRow();
                        {
                            var withBlock3 = drLTCG_Land;
                            withBlock3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock3["AY"] = TPITRMod1.strAY;
                            withBlock3["Description"] = ITRDetailsTag;
                            // All nine columns take the cell's Text, meaning the displayed string
                            // rather than the underlying value, so numbers are stored as they
                            // appear on screen.
                            withBlock3["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock3["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock3["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            withBlock3["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            withBlock3["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            withBlock3["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            withBlock3["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            withBlock3["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            withBlock3["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            withBlock3["ITRType"] = "ITR-5";
                        }

                        dtLTCG_Land.Rows.Add(drLTCG_Land);
                    }

                    break;

                case "LTCG_9dDed":

                    // The total typed in txtITRDetails goes to row 92, column 4 of sprLTCG. A
                    // blank or non-numeric box gives 0.
                    sprLTCG_Sheet1.Cells[92, 4].Value = Conversion.Val(txtITRDetails.Text);
                    dtLTCG_9dDed.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drLTCG_9dDed = dtLTCG_9dDed.NewRow();
                        {
                            var withBlock4 = drLTCG_9dDed;
                            withBlock4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock4["AY"] = TPITRMod1.strAY;
                            withBlock4["Description"] = ITRDetailsTag;
                            withBlock4["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // Col2 is parsed from the cell's Text. Val stops at the first
                            // character it cannot read, so a display string with grouping such as
                            // "1,500" yields 1.
                            withBlock4["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock4["ITRType"] = "ITR-5";
                        }

                        dtLTCG_9dDed.Rows.Add(drLTCG_9dDed);
                    }

                    // Recalculates sprLTCG after both the row-92 value and the table have been
                    // replaced.
                    sprLTCG_Change(null, null);
                    break;

                case "LTCG_DeemedInc":

                    // Same pattern as the case above, but the txtITRDetails total goes to row 95,
                    // column 4 of sprLTCG.
                    sprLTCG_Sheet1.Cells[95, 4].Value = Conversion.Val(txtITRDetails.Text);
                    dtLTCG_DeemedInc.Clear();
                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drLTCG_DeemedInc = dtLTCG_DeemedInc.NewRow();
                        {
                            var withBlock5 = drLTCG_DeemedInc;
                            withBlock5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock5["AY"] = TPITRMod1.strAY;
                            withBlock5["Description"] = ITRDetailsTag;
                            withBlock5["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock5["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            // Columns 2 to 4 of the grid are read from Value through Val, so an
                            // empty cell is stored as 0.
                            withBlock5["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            withBlock5["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            withBlock5["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            withBlock5["ITRType"] = "ITR-5";
                        }

                        dtLTCG_DeemedInc.Rows.Add(drLTCG_DeemedInc);
                    }

                    // Unlike the case above, no sprLTCG change handler is called after this
                    // rebuild.
                    break;

                case "LTCG_DTAA":

                    break;

                case "LTCG_LandDed":

                    // Uses the same column mapping as the first case: sheet column col sums the
                    // grid rows whose first cell equals col - 3. Here the amount comes from grid
                    // column 2 and the totals go to row 13.
                    for (int col = 4; col <= sprLTCGLand_Sheet1.ColumnCount - 1; col++)
                    {
                        // A new button cell type is made for each column, so each sheet cell gets
                        // its own caption object.
                        FarPoint.Win.Spread.CellType.ButtonCellType btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();

                        double sum = 0;

                        for (int j = 0; j <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, col - 3, false) == true)
                            {
                                sum = sum + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }
                        }

                        // A zero total shows the caption "Details" with value 0. Otherwise the
                        // caption is the total itself. For example, grid rows (1, a, 250) and (1,
                        // b, 750) give column 4 a total of 1000 and the caption "1000".
                        if (sum == 0)
                        {
                            btnCell.Text = "Details";

                            sprLTCGLand_Sheet1.Cells[13, col].CellType = btnCell;
                            sprLTCGLand_Sheet1.Cells[13, col].Value = 0;
                        }
                        else
                        {
                            // Conversions.ToString formats the double in the shortest form, so
                            // 1000 becomes "1000" and 1250.5 becomes "1250.5".
                            btnCell.Text = Conversions.ToString(sum);

                            sprLTCGLand_Sheet1.Cells[13, col].CellType = btnCell;
                            sprLTCGLand_Sheet1.Cells[13, col].Value = sum;
                        }
                    }

                    // Rebuilds dtLTCG_LandDed after the button captions are set, and before
                    // sprLTCGLand_Change sees both.
                    dtLTCG_LandDed.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drLTCG_LandDed = dtLTCG_LandDed.NewRow();
                        {
                            var withBlock6 = drLTCG_LandDed;
                            withBlock6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock6["AY"] = TPITRMod1.strAY;
                            withBlock6["Description"] = ITRDetailsTag;

                            withBlock6["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock6["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock6["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            withBlock6["ITRType"] = "ITR-5";
                        }

                        dtLTCG_LandDed.Rows.Add(drLTCG_LandDed);
                    }

                    sprLTCGLand_Change(null, null);
                    break;

                case "LTCG_2a":

                    // Writes the larger of the two amounts in grid row 0 to sprLTCG row 1, column
                    // 4. For example, 500000 and 620000 give 620000. IIf evaluates both branches
                    // and returns an object, and a tie yields the second value, which is equal
                    // anyway.
                    sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

                    // The table is cleared before refilling, as in the other cases.
                    dtLTCG_2a.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drLTCG_2a = dtLTCG_2a.NewRow();
                        {
                            var withBlock7 = drLTCG_2a;
                            withBlock7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock7["AY"] = TPITRMod1.strAY;
                            withBlock7["Description"] = ITRDetailsTag;

                            withBlock7["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            // The two row-0 amounts are also kept in the form fields
                            // dblLTCGFMV11UAE2 and dblLTCGFMV11UAE3, which other members of the
                            // class can read.
                            dblLTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            withBlock7["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            dblLTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            withBlock7["ITRType"] = "ITR-5";
                        }

                        dtLTCG_2a.Rows.Add(drLTCG_2a);
                    }

                    // sprLTCG_Change runs after the row-1 value and both form fields are set.
                    sprLTCG_Change(null, null);
                    break;

                case "STCG_2a":

                    // Same as the case above, for sprSTCG: the larger of the two row-0 amounts
                    // goes to row 1, column 4.
                    sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

                    dtSTCG_2a.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drSTCG_2a = dtSTCG_2a.NewRow();
                        {
                            var withBlock8 = drSTCG_2a;
                            withBlock8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock8["AY"] = TPITRMod1.strAY;
                            withBlock8["Description"] = ITRDetailsTag;

                            withBlock8["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            // The row-0 amounts are also kept in dblSTCGFMV11UAE2 and
                            // dblSTCGFMV11UAE3 for use by other members of the form.
                            dblSTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            withBlock8["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            dblSTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            withBlock8["ITRType"] = "ITR-5";
                        }

                        dtSTCG_2a.Rows.Add(drSTCG_2a);
                    }

                    // Recalculates sprSTCG once the value, the fields and dtSTCG_2a are all
                    // updated.
                    sprSTCG_Change(null, null);
                    break;

                case "STCG_DeemedCG":

                    // The total is shown on a button cell at sprSTCG row 53, column 4, so its
                    // caption doubles as the displayed amount.
                    FarPoint.Win.Spread.CellType.ButtonCellType vBtnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();

                    // Val gives 0 for blank or non-numeric text as well, so those inputs also show
                    // the "Details" caption with value 0.
                    if (Conversion.Val(txtITRDetails.Text) == 0)
                    {
                        vBtnCell.Text = "Details";

                        sprSTCG_Sheet1.Cells[53, 4].CellType = vBtnCell;
                        sprSTCG_Sheet1.Cells[53, 4].Value = 0;
                    }
                    else
                    {
                        // A typed 4500 becomes the caption "4500" and the value 4500.
                        vBtnCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));

                        sprSTCG_Sheet1.Cells[53, 4].CellType = vBtnCell;
                        sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtITRDetails.Text);
                    }

                    // The table is rebuilt with no change handler afterwards, so sprSTCG is not
                    // recalculated here.
                    dtSTCG_DeemedCG.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drSTCG_DeemedCG = dtSTCG_DeemedCG.NewRow();
                        {
                            var withBlock9 = drSTCG_DeemedCG;
                            withBlock9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock9["AY"] = TPITRMod1.strAY;
                            withBlock9["Description"] = ITRDetailsTag;

                            withBlock9["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock9["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock9["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Only Col4 and Col5 are stored as numbers. Col1 to Col3 keep the
                            // displayed text.
                            withBlock9["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            withBlock9["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            withBlock9["ITRType"] = "ITR-5";
                        }

                        dtSTCG_DeemedCG.Rows.Add(drSTCG_DeemedCG);
                    }

                    break;

                case "STCG_6FDed":

                    // Same button-cell pattern as the case above, for sprSTCG row 50, column 4.
                    FarPoint.Win.Spread.CellType.ButtonCellType vBtnCell1 = new FarPoint.Win.Spread.CellType.ButtonCellType();

                    if (Conversion.Val(txtITRDetails.Text) == 0)
                    {
                        vBtnCell1.Text = "Details";

                        sprSTCG_Sheet1.Cells[50, 4].CellType = vBtnCell1;
                        sprSTCG_Sheet1.Cells[50, 4].Value = 0;
                    }
                    else
                    {
                        vBtnCell1.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));

                        sprSTCG_Sheet1.Cells[50, 4].CellType = vBtnCell1;
                        sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                    }

                    // Each grid row becomes a two-field row: text in Col1 and the amount parsed
                    // with Val in Col2.
                    dtSTCG_6FDed.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drSTCG_6FDed = dtSTCG_6FDed.NewRow();
                        {
                            var withBlock10 = drSTCG_6FDed;
                            withBlock10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock10["AY"] = TPITRMod1.strAY;
                            withBlock10["Description"] = ITRDetailsTag;

                            withBlock10["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock10["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock10["ITRType"] = "ITR-5";
                        }

                        dtSTCG_6FDed.Rows.Add(drSTCG_6FDed);
                    }

                    break;

                case "STCG_Land":

                    // Mirrors the LTCG_Land case: nine text columns copied into dtSTCG_Land, with
                    // no sheet write and no handler call.
                    dtSTCG_Land.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drSTCG_Land = dtSTCG_Land.NewRow();
                        {
                            var withBlock11 = drSTCG_Land;
                            withBlock11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock11["AY"] = TPITRMod1.strAY;
                            withBlock11["Description"] = ITRDetailsTag;

                            withBlock11["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock11["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock11["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            withBlock11["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            withBlock11["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            withBlock11["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            withBlock11["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            withBlock11["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            withBlock11["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            withBlock11["ITRType"] = "ITR-5";
                        }

                        dtSTCG_Land.Rows.Add(drSTCG_Land);
                    }

                    break;

                case "STCG_LandDed":

                    // Same column-to-row mapping as LTCG_LandDed, but for sprSTCGLand, with
                    // results placed in row 12.
                    for (int col = 4; col <= sprSTCGLand_Sheet1.ColumnCount - 1; col++)
                    {
                        FarPoint.Win.Spread.CellType.ButtonCellType btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();

                        double sum = 0;

                        for (int j = 0; j <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Compares numerically through Val rather than by object equality, so
                            // "2", 2 and 2.0 all match column 5. A blank first cell gives 0, which
                            // never matches because col - 3 is at least 1.
                            if (Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value) == col - 3)
                            {
                                sum = sum + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }
                        }

                        // A zero total shows the "Details" caption with value 0. Any other total
                        // becomes both the caption and the value.
                        if (sum == 0)
                        {
                            btnCell.Text = "Details";

                            sprSTCGLand_Sheet1.Cells[12, col].CellType = btnCell;
                            sprSTCGLand_Sheet1.Cells[12, col].Value = 0;
                        }
                        else
                        {
                            btnCell.Text = Conversions.ToString(sum);

                            sprSTCGLand_Sheet1.Cells[12, col].CellType = btnCell;
                            sprSTCGLand_Sheet1.Cells[12, col].Value = sum;
                        }
                    }

                    dtSTCG_LandDed.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drSTCG_LandDed = dtSTCG_LandDed.NewRow();
                        {
                            var withBlock12 = drSTCG_LandDed;
                            withBlock12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock12["AY"] = TPITRMod1.strAY;
                            withBlock12["Description"] = ITRDetailsTag;

                            // Here Col1 is stored as a number, while the LTCG_LandDed case stores
                            // the same grid column as text.
                            withBlock12["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            withBlock12["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock12["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            withBlock12["ITRType"] = "ITR-5";
                        }

                        dtSTCG_LandDed.Rows.Add(drSTCG_LandDed);
                    }

                    // Recalculates sprSTCGLand after the row-12 cells and dtSTCG_LandDed are both
                    // updated.
                    sprSTCGLand_Change(null, null);
                    break;

                case "PL_TR_OOR":

                    // The total from txtITRDetails goes to sprTrading row 4, column 6.
                    sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);

                    // Each grid row below becomes a row with a text label in Col1 and a Val-parsed
                    // amount in Col2.
                    dtPL_TR_OOR.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_TR_OOR = dtPL_TR_OOR.NewRow();
                        {
                            var withBlock13 = drPL_TR_OOR;
                            withBlock13["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock13["AY"] = TPITRMod1.strAY;
                            withBlock13["Description"] = ITRDetailsTag;

                            withBlock13["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock13["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock13["ITRType"] = "ITR-5";
                        }

                        dtPL_TR_OOR.Rows.Add(drPL_TR_OOR);
                    }

                    // Recalculates sprTrading once the cell and the table are both updated.
                    sprTrading_Change(null, null);
                    break;

                case "PL_TR_ODE":

                    // Same two-column pattern, with the total placed in sprTrading row 25, column
                    // 6.
                    sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);

                    dtPL_TR_ODE.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_TR_ODE = dtPL_TR_ODE.NewRow();
                        {
                            var withBlock14 = drPL_TR_ODE;
                            withBlock14["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock14["AY"] = TPITRMod1.strAY;
                            withBlock14["Description"] = ITRDetailsTag;
                            withBlock14["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock14["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock14["ITRType"] = "ITR-5";
                        }

                        dtPL_TR_ODE.Rows.Add(drPL_TR_ODE);
                    }

                    sprTrading_Change(null, null);
                    break;

                case "PL_AOI":

                    // The total is written to sprPLAccount row 12, column 6, and the grid rows go
                    // to dtPL_AOI.
                    sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);

                    dtPL_AOI.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_AOI = dtPL_AOI.NewRow();
                        {
                            var withBlock15 = drPL_AOI;
                            withBlock15["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock15["AY"] = TPITRMod1.strAY;
                            withBlock15["Description"] = ITRDetailsTag;
                            withBlock15["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock15["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock15["ITRType"] = "ITR-5";
                        }

                        dtPL_AOI.Rows.Add(drPL_AOI);
                    }

                    sprPLAccount_Change(null, null);
                    break;

                case "PL_OthEx":

                    // Same pattern, with the total placed in sprPLAccount row 83, column 6.
                    sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);

                    dtPL_OthEx.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_OthEx = dtPL_OthEx.NewRow();
                        {
                            var withBlock16 = drPL_OthEx;
                            withBlock16["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock16["AY"] = TPITRMod1.strAY;
                            withBlock16["Description"] = ITRDetailsTag;
                            withBlock16["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock16["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock16["ITRType"] = "ITR-5";
                        }

                        dtPL_OthEx.Rows.Add(drPL_OthEx);
                    }

                    sprPLAccount_Change(null, null);
                    break;

                case "PL_BadD":

                    // Same pattern, with the total placed in sprPLAccount row 84, column 6.
                    sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);

                    dtPL_BadD.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_BadD = dtPL_BadD.NewRow();
                        {
                            var withBlock17 = drPL_BadD;
                            withBlock17["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock17["AY"] = TPITRMod1.strAY;
                            withBlock17["Description"] = ITRDetailsTag;
                            withBlock17["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock17["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock17["ITRType"] = "ITR-5";
                        }

                        dtPL_BadD.Rows.Add(drPL_BadD);
                    }

                    sprPLAccount_Change(null, null);
                    break;

                case "PL_OthBadD":

                    // The total from txtITRDetails goes to sprPLAccount row 85, column 6. The grid
                    // has ten columns for this tag.
                    sprPLAccount_Sheet1.Cells[85, 6].Value = Conversion.Val(txtITRDetails.Text);

                    dtPL_OthBadD.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_OthBadD = dtPL_OthBadD.NewRow();
                        {
                            var withBlock18 = drPL_OthBadD;
                            withBlock18["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock18["AY"] = TPITRMod1.strAY;
                            withBlock18["Description"] = ITRDetailsTag;
                            withBlock18["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock18["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock18["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            withBlock18["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            withBlock18["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            withBlock18["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            withBlock18["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            withBlock18["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            withBlock18["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // Only the tenth grid column is stored as a number. The first nine
                            // keep their displayed text.
                            withBlock18["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            withBlock18["ITRType"] = "ITR-5";
                        }

                        dtPL_OthBadD.Rows.Add(drPL_OthBadD);
                    }

                    sprPLAccount_Change(null, null);
                    break;

                case "PL_44AE":

                    // Writes txtITRDetails minus txtSalRemrtnToPartnerFirm to sprPLAccount row
                    // 123, column 6. For example, 900000 and 150000 give 750000. A blank second
                    // box counts as 0, and the result is negative when the second amount is
                    // larger.
                    sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(txtITRDetails.Text) - Conversion.Val(txtSalRemrtnToPartnerFirm.Text);

                    dtPL_44AE.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drPL_44AE = dtPL_44AE.NewRow();
                        {
                            var withBlock19 = drPL_44AE;
                            withBlock19["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock19["AY"] = TPITRMod1.strAY;
                            withBlock19["Description"] = ITRDetailsTag;
                            withBlock19["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock19["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            withBlock19["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Col4 is the only numeric field. Col5 keeps its text even though it
                            // comes after the amount.
                            withBlock19["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            withBlock19["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            withBlock19["ITRType"] = "ITR-5";
                        }

                        dtPL_44AE.Rows.Add(drPL_44AE);
                    }

                    // sprPLAccount_Change runs after the net value and dtPL_44AE are both in
                    // place.
                    sprPLAccount_Change(null, null);
                    break;

                case "BP_Exempt":

                    // The total from txtITRDetails goes to sprSchBP row 32, column 5.
                    sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(txtITRDetails.Text);

                    dtBP_Exempt.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drBP_Exempt = dtBP_Exempt.NewRow();
                        {
                            var withBlock20 = drBP_Exempt;
                            withBlock20["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock20["AY"] = TPITRMod1.strAY;
                            withBlock20["Description"] = ITRDetailsTag;
                            withBlock20["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock20["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock20["ITRType"] = "ITR-5";
                        }

                        dtBP_Exempt.Rows.Add(drBP_Exempt);
                    }

                    // Recalculates sprSchBP after its cell and dtBP_Exempt are updated.
                    sprSchBP_Change(null, null);
                    break;

                case "BP_IncCredited":

                    // Unlocks column 0 of the shared details grid. The setting stays on the grid
                    // after this handler returns.
                    sprITRDetails_Sheet1.Columns[0].Locked = false;
                    // The total from txtITRDetails goes to sprSchBP row 6, column 5.
                    sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);

                    dtBP_IncCredited.Clear();

                    for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        DataRow drBP_IncCredited = dtBP_IncCredited.NewRow();
                        {
                            var withBlock21 = drBP_IncCredited;
                            withBlock21["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            withBlock21["AY"] = TPITRMod1.strAY;
                            withBlock21["Description"] = ITRDetailsTag;
                            withBlock21["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            withBlock21["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            withBlock21["ITRType"] = "ITR-5";
                        }

                        dtBP_IncCredited.Rows.Add(drBP_IncCredited);
                    }

                    // sprSchBP_Change runs once the row-6 value and dtBP_IncCredited are both
                    // replaced.
                    sprSchBP_Change(null, null);
                    break;
            }
        }
    }
}
