/*
 * Copies what the user entered in a shared details grid back into the main schedule sheets and
 * into per-section DataTables when the details button is clicked. The grid is hidden and its
 * change handler is run first, then the string in ITRDetailsTag picks one branch of a switch. Most
 * branches clear one DataTable and refill it with one row per non-empty grid row, each stamped
 * with the assessee number and year from TPITRMod1, the tag and the fixed "ITR-3" type. Many
 * branches also write a total, a capped amount or per-column sums into a cell of another sheet and
 * then call that sheet's change handler so it recalculates. A tag that matches no case only hides
 * the grid and runs the grid's change handler.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Nothing in this method sets or resets ITRDetailsTag. Whatever code opened the details
        /// grid must have set it to the section being edited, because that tag alone decides which
        /// table is rebuilt and which sheet cells are overwritten.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            // The grid's change handler runs before any branch reads the grid or txtITRDetails, so
            // whatever it updates is in place first. It is called with null sender and event args,
            // so that handler must not depend on either.
            sprITRDetails_Change(null, null);
            // The switch runs on this local copy, while each stored row reads ITRDetailsTag again
            // for its Description column; both hold the same value because nothing in between
            // assigns the field.
            string tempTag = ITRDetailsTag;
            // Case labels are matched as exact, case-sensitive strings. A tag with different
            // casing or extra spaces falls through every case and leaves all tables and sheets
            // untouched.
            switch (tempTag)
            {
                case "LTCG_Improve":
                    {
                        // Each column of the land sheet from index 4 onward is paired with the
                        // detail key col - 3, so column 4 collects grid rows whose first cell is
                        // 1, column 5 those keyed 2, and so on. For example, detail rows keyed 1
                        // with amounts 100 and 200 make cell [8, 4] equal 300.
                        int lastCol = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
                        for (int col = 4; col <= lastCol; col++)
                        {
                            double sumValue = 0;
                            // With no non-empty grid rows this is -1, so the inner loop is skipped
                            // and a sum of 0 is still written to the column's cell.
                            int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (int row = 0; row <= lastRow; row++)
                            {
                                // The cell value is compared with the integer key through Visual
                                // Basic object equality, so a numeric value or numeric text equal
                                // to the key matches. Because col - 3 is at least 1, rows keyed 0
                                // or below never add to any column.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
                                {
                                    // Val reads only the leading numeric part of the cell and
                                    // gives 0 for blank or non-numeric content. For example, text
                                    // "1,200" yields 1, because Val stops at the comma.
                                    sumValue += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                                }
                            }
                            // Row 8 is overwritten for every column from 4 onward, including with
                            // 0 when no detail row carries that column's key, so amounts typed
                            // there by hand do not survive.
                            sprLTCGLand_Sheet1.Cells[8, col].Value = sumValue;
                        }

                        // Clearing before the refill makes each click replace the saved rows
                        // instead of appending, so pressing the button twice does not duplicate
                        // entries.
                        dtLTCG_Improve.Clear();
                        // Stored rows follow the grid's order, and only the first NonEmptyRowCount
                        // rows are read, counted from the top of the grid.
                        int lastDetailRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int row = 0; row <= lastDetailRow; row++)
                        {
                            DataRow dataRow = dtLTCG_Improve.NewRow();
                            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow["AY"] = TPITRMod1.strAY;
                            dataRow["Description"] = ITRDetailsTag;
                            // The key and the amount are stored as numbers through Val, so blank
                            // cells become 0. The third grid column is stored as its displayed
                            // text.
                            dataRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value);
                            dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 1].Value);
                            dataRow["Col3"] = sprITRDetails_Sheet1.Cells[row, 2].Text;
                            dataRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                            dataRow["ITRType"] = "ITR-3";
                            dtLTCG_Improve.Rows.Add(dataRow);
                        }
                        // The land sheet's change handler is called only after both the row-8 sums
                        // and the table are in place, so any totals it recalculates see the new
                        // values.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // This branch only rebuilds its table; no sheet cell is written and no
                // recalculation handler is called.
                case "ESOP":
                    {
                        dtESOP.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            DataRow dataRow2 = dtESOP.NewRow();
                            dataRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow2["AY"] = TPITRMod1.strAY;
                            dataRow2["Description"] = ITRDetailsTag;
                            dataRow2["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value);
                            dataRow2["Col2"] = sprITRDetails_Sheet1.Cells[row, 1].Text;
                            dataRow2["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            dataRow2["ITRType"] = "ITR-3";
                            dtESOP.Rows.Add(dataRow2);
                        }
                        break;
                    }

                case "Sal_89A":
                    {
                        // The salary sheet's column 8 is rebuilt from scratch here. It is zeroed
                        // for every non-empty salary row, then refilled by matching detail rows
                        // against salary row positions.
                        dtSal_89A.Clear();
                        int lastSalaryRow = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
                        for (int row = 0; row <= lastSalaryRow; row++)
                        {
                            // Zeroing first is needed because the matching loop below adds to the
                            // existing cell value. Without this step, each click would stack the
                            // new amounts on top of the previous ones.
                            sprSalary_Sheet1.Cells[row, 8].Value = 0;
                        }
                        int lastDetailRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (int row = 0; row <= lastDetailRow; row++)
                        {
                            DataRow dataRow3 = dtSal_89A.NewRow();
                            dataRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow3["AY"] = TPITRMod1.strAY;
                            dataRow3["Description"] = ITRDetailsTag;
                            dataRow3["Col1"] = sprITRDetails_Sheet1.Cells[row, 0].Text;
                            dataRow3["Col2"] = sprITRDetails_Sheet1.Cells[row, 1].Text;
                            dataRow3["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            dataRow3["ITRType"] = "ITR-3";
                            dtSal_89A.Rows.Add(dataRow3);
                        }
                        // Salary row n (0-based) receives the sum of column 2 of every detail row
                        // whose first cell is n + 1. For example, detail rows (1, 500), (1, 250)
                        // and (2, 100) give 750 on salary row 0 and 100 on salary row 1.
                        int salaryRows = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
                        for (int salaryRow = 0; salaryRow <= salaryRows; salaryRow++)
                        {
                            int detailRows = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (int detailRow = 0; detailRow <= detailRows; detailRow++)
                            {
                                // Detail rows keyed 0, blank or above the salary row count match
                                // no salary row, so their amounts reach the table but not the
                                // sheet.
                                if (checked(salaryRow + 1) == Conversion.Val(sprITRDetails_Sheet1.Cells[detailRow, 0].Value))
                                {
                                    // The current cell is re-read through Val on each match, so
                                    // several detail rows with the same key accumulate into one
                                    // salary row.
                                    sprSalary_Sheet1.Cells[salaryRow, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[salaryRow, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[detailRow, 2].Value);
                                }
                            }
                        }
                        // The salary sheet recalculates only after all column-8 cells are final,
                        // so its totals see the complete set of new amounts.
                        sprSalary_Change(null, null);
                        break;
                    }

                // All nine grid columns are stored as displayed text with no numeric conversion,
                // and no sheet is updated by this branch.
                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        // The counter i is not declared in this method, so it is shared state of
                        // the form. After the loop it holds lastRow + 1, which any other code
                        // reading i will see.
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow4 = dtLTCG_Land.NewRow();
                            dataRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow4["AY"] = TPITRMod1.strAY;
                            dataRow4["Description"] = ITRDetailsTag;
                            dataRow4["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow4["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow4["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dataRow4["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dataRow4["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dataRow4["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dataRow4["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dataRow4["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dataRow4["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dataRow4["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(dataRow4);
                        }
                        break;
                    }

                case "LTCG_2a":
                    {
                        // Writes the larger of the first grid row's two numbers to cell [1, 4] of
                        // the sheet. For example, 40000 and 55000 give 55000. IIf evaluates both
                        // Val calls before choosing, and the cell receives the result as a boxed
                        // double.
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtLTCG_2a.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow5 = dtLTCG_2a.NewRow();
                            dataRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow5["AY"] = TPITRMod1.strAY;
                            dataRow5["Description"] = ITRDetailsTag;
                            dataRow5["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dataRow5["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            dataRow5["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(dataRow5);
                        }
                        // The sheet's change handler runs after the cell and the table are set, so
                        // whatever it derives from cell [1, 4] uses the new value.
                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_2dDed":
                    {
                        // Writes the smaller of the textbox amount and the amount already in cell
                        // [3, 4], which caps the entry at that cell. For example, 80000 typed
                        // against 50000 stores 50000, while 30000 stores 30000. Blank text counts
                        // as 0.
                        sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_2dDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow6 = dtLTCG_2dDed.NewRow();
                            dataRow6["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow6["AY"] = TPITRMod1.strAY;
                            dataRow6["Description"] = ITRDetailsTag;
                            dataRow6["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow6["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            dataRow6["ITRType"] = "ITR-3";
                            dtLTCG_2dDed.Rows.Add(dataRow6);
                        }
                        break;
                    }

                // Each of these branches caps the textbox amount at a cell higher up in the same
                // column, using the same rule as above. The cap sits one row above for 3d, 4d, 6b
                // and 7d, and two rows above for 5e and 8e. No table is rebuilt and no sheet
                // change handler is called in these branches.
                case "LTCG_3dDed":
                    sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;
                case "LTCG_4dDed":
                    sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;
                case "LTCG_5eDed":
                    sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;
                case "LTCG_6bDed":
                    sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;
                case "LTCG_7dDed":
                    sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;
                case "LTCG_8eDed":
                    sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
                    break;

                case "LTCG_10dDed":
                    {
                        // The cap at cell [94, 4] follows the same smaller-of-two rule. Unlike the
                        // shorter branches before it, this one also saves the detail rows and then
                        // recalculates the sheet.
                        sprLTCG_Sheet1.Cells[95, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_10dDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow7 = dtLTCG_10dDed.NewRow();
                            dataRow7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow7["AY"] = TPITRMod1.strAY;
                            dataRow7["Description"] = ITRDetailsTag;
                            dataRow7["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // The amount is read from the cell's displayed Text rather than its
                            // Value, so it goes through whatever formatting the cell applies
                            // before Val parses it.
                            dataRow7["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow7["ITRType"] = "ITR-3";
                            dtLTCG_10dDed.Rows.Add(dataRow7);
                        }
                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        // The textbox amount is written without any cap. Blank or non-numeric text
                        // is stored as 0.
                        sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow8 = dtLTCG_DeemedInc.NewRow();
                            dataRow8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow8["AY"] = TPITRMod1.strAY;
                            dataRow8["Description"] = ITRDetailsTag;
                            dataRow8["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow8["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            // This column receives the cell's raw Value object without conversion,
                            // unlike its neighbours, which are either text or Val results.
                            dataRow8["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Value;
                            dataRow8["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            dataRow8["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            dataRow8["ITRType"] = "ITR-3";
                            dtLTCG_DeemedInc.Rows.Add(dataRow8);
                        }
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        // Works like the improvement-cost branch but sums grid column 2 into row
                        // 12 of the land sheet. Each cell there is a button whose caption shows
                        // the sum, so keys 1, 2, … land in columns 4, 5, … respectively.
                        int lastCol = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
                        for (int col = 4; col <= lastCol; col++)
                        {
                            // A new button cell type is created for each column because its
                            // caption is set per column and then attached only to that column's
                            // row-12 cell.
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double sumValue = 0;
                            int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (int row = 0; row <= lastRow; row++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
                                {
                                    sumValue += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                                }
                            }

                            // When the sum is 0, the button shows the word Details and the cell
                            // value is 0. This also happens when no detail row carries the
                            // column's key.
                            if (sumValue == 0)
                            {
                                buttonCellType.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = 0;
                            }
                            else
                            {
                                // Otherwise the button's caption is the sum in Visual Basic string
                                // form. For example, 1500 is shown as "1500", and the same number
                                // is stored as the cell's value.
                                buttonCellType.Text = Conversions.ToString(sumValue);
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = sumValue;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        int lastDetailRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastDetailRow; i = checked(i + 1))
                        {
                            DataRow dataRow9 = dtLTCG_LandDed.NewRow();
                            dataRow9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow9["AY"] = TPITRMod1.strAY;
                            dataRow9["Description"] = ITRDetailsTag;
                            dataRow9["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow9["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow9["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dataRow9["ITRType"] = "ITR-3";
                            dtLTCG_LandDed.Rows.Add(dataRow9);
                        }
                        // Called after both the row-12 buttons and the table are rebuilt, so the
                        // land sheet recalculates from the new deduction sums.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        // Val of blank or non-numeric text is 0, so an empty textbox also restores
                        // the Details caption and stores 0 in cell [50, 4].
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType2 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            buttonCellType2.Text = "Details";
                            sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType2;
                            sprSTCG_Sheet1.Cells[50, 4].Value = 0;
                        }
                        else
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType3 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            // A nonzero amount becomes both the button's caption and the cell's
                            // numeric value, so the figure is visible on the button itself.
                            buttonCellType3.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType3;
                            sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        // Cell [50, 4] is updated here, but unlike other branches this one does
                        // not call the sheet's change handler.
                        dtSTCG_DeemedCG.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow10 = dtSTCG_DeemedCG.NewRow();
                            dataRow10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow10["AY"] = TPITRMod1.strAY;
                            dataRow10["Description"] = ITRDetailsTag;
                            dataRow10["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow10["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow10["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dataRow10["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            dataRow10["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            dataRow10["ITRType"] = "ITR-3";
                            dtSTCG_DeemedCG.Rows.Add(dataRow10);
                        }
                        break;
                    }

                case "STCG_6FDed":
                    {
                        // Same pattern as the deemed-gain branch above, applied to cell [47, 4].
                        // The button shows Details at zero or the amount otherwise, and the
                        // sheet's change handler is not called.
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType4 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            buttonCellType4.Text = "Details";
                            sprSTCG_Sheet1.Cells[47, 4].CellType = buttonCellType4;
                            sprSTCG_Sheet1.Cells[47, 4].Value = 0;
                        }
                        else
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType5 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            buttonCellType5.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[47, 4].CellType = buttonCellType5;
                            sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_6FDed.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow11 = dtSTCG_6FDed.NewRow();
                            dataRow11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow11["AY"] = TPITRMod1.strAY;
                            dataRow11["Description"] = ITRDetailsTag;
                            dataRow11["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow11["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow11["ITRType"] = "ITR-3";
                            dtSTCG_6FDed.Rows.Add(dataRow11);
                        }
                        break;
                    }

                case "STCG_Land":
                    {
                        // Same nine-text-column layout as the long-term land branch, saved to its
                        // own table with no sheet update.
                        dtSTCG_Land.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow12 = dtSTCG_Land.NewRow();
                            dataRow12["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow12["AY"] = TPITRMod1.strAY;
                            dataRow12["Description"] = ITRDetailsTag;
                            dataRow12["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow12["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow12["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dataRow12["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dataRow12["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dataRow12["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dataRow12["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dataRow12["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dataRow12["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dataRow12["ITRType"] = "ITR-3";
                            dtSTCG_Land.Rows.Add(dataRow12);
                        }
                        break;
                    }

                case "STCG_LandDed":
                    {
                        // The short-term land sheet gets per-column deduction sums in row 11,
                        // keyed the same way: column 4 takes detail key 1, column 5 takes key 2,
                        // and so on.
                        int lastCol = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
                        for (int col = 4; col <= lastCol; col++)
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType buttonCellType6 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double sumValue = 0;
                            int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (int row = 0; row <= lastRow; row++)
                            {
                                // The key is compared through Val, so a blank or non-numeric key
                                // becomes 0 and matches no column, because col - 3 is at least 1.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value) == col - 3)
                                {
                                    sumValue += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                                }
                            }

                            // A zero sum shows the Details caption and stores 0, while a nonzero
                            // sum becomes both the caption and the value. For example, key-2
                            // amounts of 700 and 300 put "1000" on cell [11, 5].
                            if (sumValue == 0.0)
                            {
                                buttonCellType6.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = buttonCellType6;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = 0;
                            }
                            else
                            {
                                buttonCellType6.Text = Conversions.ToString(sumValue);
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = buttonCellType6;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = sumValue;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        int lastDetailRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastDetailRow; i = checked(i + 1))
                        {
                            DataRow dataRow13 = dtSTCG_LandDed.NewRow();
                            dataRow13["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow13["AY"] = TPITRMod1.strAY;
                            dataRow13["Description"] = ITRDetailsTag;
                            dataRow13["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            dataRow13["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow13["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dataRow13["ITRType"] = "ITR-3";
                            dtSTCG_LandDed.Rows.Add(dataRow13);
                        }
                        // Recalculates the short-term land sheet after row 11 and the table are
                        // both rebuilt.
                        sprSTCGLand_Change(null, null);
                        break;
                    }

                case "STCG_2a":
                    {
                        // Writes the larger of the first grid row's two numbers to cell [1, 4] of
                        // the short-term sheet, as in the long-term branch above. For example,
                        // 12000 and 9000 give 12000.
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtSTCG_2a.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow14 = dtSTCG_2a.NewRow();
                            dataRow14["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow14["AY"] = TPITRMod1.strAY;
                            dataRow14["Description"] = ITRDetailsTag;
                            dataRow14["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dataRow14["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            dataRow14["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(dataRow14);
                        }
                        sprSTCG_Change(null, null);
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        // The textbox amount, not a sum of the grid, goes into cell [4, 6] of the
                        // trading sheet. Keeping that textbox in step with the grid is left to the
                        // code that maintains it.
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow15 = dtPL_TR_OOR.NewRow();
                            dataRow15["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow15["AY"] = TPITRMod1.strAY;
                            dataRow15["Description"] = ITRDetailsTag;
                            dataRow15["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow15["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow15["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(dataRow15);
                        }
                        // The trading sheet recalculates after both the cell and the table are
                        // set.
                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        // Same pattern as above, writing the textbox amount to cell [25, 6] of the
                        // trading sheet before rebuilding the table and recalculating.
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow16 = dtPL_TR_ODE.NewRow();
                            dataRow16["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow16["AY"] = TPITRMod1.strAY;
                            dataRow16["Description"] = ITRDetailsTag;
                            dataRow16["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow16["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow16["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(dataRow16);
                        }
                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_AOI":
                    {
                        // The textbox amount goes to cell [12, 6] of the profit-and-loss sheet.
                        // The rows are then saved and the sheet is recalculated.
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow17 = dtPL_AOI.NewRow();
                            dataRow17["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow17["AY"] = TPITRMod1.strAY;
                            dataRow17["Description"] = ITRDetailsTag;
                            dataRow17["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow17["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow17["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(dataRow17);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthEx":
                    {
                        // The textbox amount goes to cell [82, 6]. In this branch the table keeps
                        // only grid rows with a nonzero amount.
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            // Rows whose amount is blank, 0 or non-numeric are skipped. For
                            // example, a grid holding amounts 500, blank and 0 saves one row.
                            if (Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value) != 0)
                            {
                                DataRow dataRow18 = dtPL_OthEx.NewRow();
                                dataRow18["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dataRow18["AY"] = TPITRMod1.strAY;
                                dataRow18["Description"] = ITRDetailsTag;
                                dataRow18["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                dataRow18["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                dataRow18["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(dataRow18);
                            }
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_BadD":
                    {
                        // The textbox amount goes to cell [83, 6]. Every non-empty grid row is
                        // saved with its two numeric columns passed through Val, so blanks become
                        // 0.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow19 = dtPL_BadD.NewRow();
                            dataRow19["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow19["AY"] = TPITRMod1.strAY;
                            dataRow19["Description"] = ITRDetailsTag;
                            dataRow19["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow19["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow19["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Text);
                            dataRow19["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(dataRow19);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthBadD":
                    {
                        // The textbox amount goes to cell [84, 6]. Nine grid columns are stored as
                        // text and the tenth as a Val number.
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow20 = dtPL_OthBadD.NewRow();
                            dataRow20["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow20["AY"] = TPITRMod1.strAY;
                            dataRow20["Description"] = ITRDetailsTag;
                            dataRow20["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow20["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow20["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dataRow20["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dataRow20["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dataRow20["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dataRow20["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dataRow20["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dataRow20["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dataRow20["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            dataRow20["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(dataRow20);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_44AE":
                    {
                        // The textbox amount goes to cell [118, 6]. Only the fourth grid column is
                        // converted to a number, and the rest are kept as displayed text.
                        sprPLAccount_Sheet1.Cells[118, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow21 = dtPL_44AE.NewRow();
                            dataRow21["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow21["AY"] = TPITRMod1.strAY;
                            dataRow21["Description"] = ITRDetailsTag;
                            dataRow21["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow21["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dataRow21["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dataRow21["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            dataRow21["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dataRow21["ITRType"] = "ITR-3";
                            dtPL_44AE.Rows.Add(dataRow21);
                        }
                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "BP_Exempt":
                    {
                        // The textbox amount goes to cell [28, 5] of the business schedule sheet,
                        // followed by the usual table rebuild and recalculation of that sheet.
                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow22 = dtBP_Exempt.NewRow();
                            dataRow22["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow22["AY"] = TPITRMod1.strAY;
                            dataRow22["Description"] = ITRDetailsTag;
                            dataRow22["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow22["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow22["ITRType"] = "ITR-3";
                            dtBP_Exempt.Rows.Add(dataRow22);
                        }
                        sprSchBP_Change(null, null);
                        break;
                    }

                case "BP_IncCredited":
                    {
                        // Column 0 of the details grid is unlocked here and is not locked again in
                        // this method, so the change stays in effect the next time the grid is
                        // shown.
                        sprITRDetails_Sheet1.Columns[0].Locked = false;
                        // The textbox amount goes to cell [7, 5] of the business schedule sheet.
                        // The rows are then saved and that sheet is recalculated.
                        sprSchBP_Sheet1.Cells[7, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= lastRow; i = checked(i + 1))
                        {
                            DataRow dataRow23 = dtBP_IncCredited.NewRow();
                            dataRow23["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow23["AY"] = TPITRMod1.strAY;
                            dataRow23["Description"] = ITRDetailsTag;
                            dataRow23["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dataRow23["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dataRow23["ITRType"] = "ITR-3";
                            dtBP_IncCredited.Rows.Add(dataRow23);
                        }
                        sprSchBP_Change(null, null);
                        break;
                    }
            }
        }
    }
}
