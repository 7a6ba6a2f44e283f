/*
 * Fills three grids on the form from database tables for the current assessee. The depreciation
 * rows for the financial year are summed into two grids: Plant & Machinery rows go into sprDPM,
 * with one column per depreciation rate, and all other blocks go into sprDOA, with one column per
 * block-and-rate pair. Each depreciation field goes into a fixed row, and values from several rows
 * are added together. Section 35 deductions for the assessment year are then summed by SectionName
 * and written into fixed rows of sprDeduction35. The query text, assessee number, FY and AY all
 * come from shared TPITRMod1 state. The change handlers of both depreciation grids run last, after
 * every cell has been written.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
#pragma warning disable
namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void FillDepreciation()
        {
            // The SQL is built by concatenation. Single quotes in the FY are doubled so the value
            // stays inside its literal; the assessee number is numeric, so it is inserted without
            // quotes.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + Strings.Replace(TPITRMod1.strFY, "'", "''") + "'";
            int column;
            DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
            // The plant rows are selected before the count check; on an empty table this gives an
            // empty array, so nothing below depends on it being non-null.
            DataRow[] plantRows = dataTable.Select("BlockOfAsset='Plant & Machinery'", "");
            int blockColumn;
            DataRow[] otherRows;
            string sectionName;

            // The sprDPM grid is reset and refilled only when the table has at least one row of
            // any block. When the query returns nothing, the grid keeps its previous values.
            if (dataTable.Rows.Count > 0)
            {
                // Every row is cleared from column 1 onward; column 0 is left untouched. The loop
                // is checked, so an out-of-range count throws instead of wrapping.
                int lastRow = (int)this.sprDPM_Sheet1.RowCount - 1;
                checked
                {
                    for (int row = 0; row <= lastRow; row++)
                    {
                        int lastColumn = (int)this.sprDPM_Sheet1.ColumnCount - 1;
                        for (int col = 1; col <= lastColumn; col++)
                        {
                            sprDPM_Sheet1.Cells[row, col].Value = 0;
                        }
                    }
                }
                DataRow[] plantList = plantRows;
                for (int index = 0; index < plantList.Length; index = checked(index + 1))
                {
                    DataRow dataRow = plantList[index];
                    // The rate picks the grid column: 15 goes to 1, 30 to 2, 40 to 3 and 45 to 4.
                    // Any other rate gives -1, and that row is skipped entirely. The comparison is
                    // exact, so 15.0001 does not match.
                    if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 15.0)
                    {
                        column = 1;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 30.0)
                    {
                        column = 2;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 40.0)
                    {
                        column = 3;
                    }
                    else if (Conversions.ToDouble(dataRow["DepRate"].ToString()) == 45.0)
                    {
                        column = 4;
                    }
                    else
                    {
                        column = -1;
                    }
                    if (column != -1)
                    {
                        // The 45% column takes fewer fields than the others. It gets no additions
                        // (rows 3 and 6), no sale after 30 Sep (row 7) and no row 11. Its
                        // AdditionalDep180Days goes to row 12, while the other columns put it in
                        // row 13.
                        if (column == 4)
                        {
                            // Each cell accumulates: the current cell value plus the row's field,
                            // both read through Conversion.Val, which gives 0 for an empty or
                            // non-numeric start. For example, two 15% rows with OpeningBal 1000
                            // and 500 leave cell [0,1] at 1500, because the cell was zeroed first.
                            sprDPM_Sheet1.Cells[0, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, column].Value) + Conversion.Val(dataRow["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[4, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, column].Value) + Conversion.Val(dataRow["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, column].Value) + Conversion.Val(dataRow["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, column].Value) + Conversion.Val(dataRow["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[12, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, column].Value) + Conversion.Val(dataRow["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, column].Value) + Conversion.Val(dataRow["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, column].Value) + Conversion.Val(dataRow["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, column].Value) + Conversion.Val(dataRow["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, column].Value) + Conversion.Val(dataRow["CapitalGainOrLoss"].ToString());
                        }
                        else
                        {
                            // Columns 1 to 3 take the full set of fields. Additions and sales are
                            // split before and after 30 Sep across rows 3, 4, 6 and 7, and the
                            // depreciation figures fill rows 9 to 13.
                            sprDPM_Sheet1.Cells[0, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, column].Value) + Conversion.Val(dataRow["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[3, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[3, column].Value) + Conversion.Val(dataRow["AddBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[4, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, column].Value) + Conversion.Val(dataRow["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[6, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[6, column].Value) + Conversion.Val(dataRow["AddAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[7, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, column].Value) + Conversion.Val(dataRow["SaleAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, column].Value) + Conversion.Val(dataRow["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, column].Value) + Conversion.Val(dataRow["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[11, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, column].Value) + Conversion.Val(dataRow["DeprOnBefore30Sep"].ToString());
                            sprDPM_Sheet1.Cells[12, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, column].Value) + Conversion.Val(dataRow["DeprOnAfter30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, column].Value) + Conversion.Val(dataRow["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, column].Value) + Conversion.Val(dataRow["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, column].Value) + Conversion.Val(dataRow["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, column].Value) + Conversion.Val(dataRow["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, column].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, column].Value) + Conversion.Val(dataRow["CapitalGainOrLoss"].ToString());
                        }
                    }
                }
            }

            // This selects every block other than Plant & Machinery. The filter is an exact string
            // match, so a differently spelled plant block lands in this grid.
            otherRows = dataTable.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            // This tests the whole table, not otherRows. sprDOA is therefore zeroed whenever any
            // depreciation row exists, even if all of them are plant rows.
            if (dataTable.Rows.Count > 0)
            {
                int lastOtherRow = (int)this.sprDOA_Sheet1.RowCount - 1;
                checked
                {
                    for (int row = 0; row <= lastOtherRow; row++)
                    {
                        int lastOtherColumn = (int)this.sprDOA_Sheet1.ColumnCount - 1;
                        for (int col = 1; col <= lastOtherColumn; col++)
                        {
                            sprDOA_Sheet1.Cells[row, col].Value = 0;
                        }
                    }
                }
                DataRow[] otherList = otherRows;
                for (int index = 0; index < otherList.Length; index = checked(index + 1))
                {
                    DataRow dataRow2 = otherList[index];
                    // Both the rate and the block name must match; `&` evaluates both sides.
                    // CompareString with false compares binary and case-sensitive, so "building"
                    // does not match "Building". Columns: Land at 0 goes to 1; Building at 5, 10
                    // and 40 goes to 2, 3 and 4; Furniture & Fittings at 10 to 5; Intangible
                    // Assets at 25 to 6; Ships at 20 to 7. Any other pair is skipped.
                    if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 0.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Land", false) == 0)
                    {
                        blockColumn = 1;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 5.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        blockColumn = 2;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        blockColumn = 3;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 40.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        blockColumn = 4;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 10.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                    {
                        blockColumn = 5;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 25.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                    {
                        blockColumn = 6;
                    }
                    else if (Conversions.ToDouble(dataRow2["DepRate"].ToString()) == 20.0 & Operators.CompareString(dataRow2["BlockOfAsset"].ToString(), "Ships", false) == 0)
                    {
                        blockColumn = 7;
                    }
                    else
                    {
                        blockColumn = -1;
                    }

                    // Land takes only its opening balance, added to both row 0 and row 15. Its
                    // additions, sales and depreciation fields are not read.
                    if (blockColumn == 1)
                    {
                        sprDOA_Sheet1.Cells[0, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, blockColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[15, blockColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                    }
                    else if (blockColumn != -1)
                    {
                        // The other blocks use a different row layout from sprDPM: additions and
                        // sales go in rows 1, 2, 4 and 5, depreciation in 7 and 8, and the
                        // remaining totals in 10 and 12 to 14.
                        sprDOA_Sheet1.Cells[0, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, blockColumn].Value) + Conversion.Val(dataRow2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, blockColumn].Value) + Conversion.Val(dataRow2["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, blockColumn].Value) + Conversion.Val(dataRow2["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, blockColumn].Value) + Conversion.Val(dataRow2["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, blockColumn].Value) + Conversion.Val(dataRow2["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, blockColumn].Value) + Conversion.Val(dataRow2["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, blockColumn].Value) + Conversion.Val(dataRow2["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, blockColumn].Value) + Conversion.Val(dataRow2["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, blockColumn].Value) + Conversion.Val(dataRow2["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, blockColumn].Value) + Conversion.Val(dataRow2["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, blockColumn].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, blockColumn].Value) + Conversion.Val(dataRow2["CapitalGainOrLoss"].ToString());
                    }
                }
            }
            // This holds the last non-empty section prefix across loop iterations, so it is set
            // before the loop.
            sectionName = "";
            // Deductions are filtered by AY, not FY. The GROUP BY returns one summed row per
            // distinct SectionName string.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "' group by SectionName ";
            dataTable = new DataTable();
            dataTable.Clear();
            // The reference is replaced by the new query result, so only this second table is
            // disposed at the end.
            dataTable = Connect.GetTable(TPITRMod1.strsql);
            // The sprDeduction35 grid is never cleared. Sections missing from the result keep
            // whatever values the grid already held.
            if (dataTable.Rows.Count > 0)
            {
                // The index is a short inside a checked block, so more than 32,768 grouped rows
                // would throw OverflowException.
                short lastSection = checked((short)(dataTable.Rows.Count - 1));
                for (short rowIndex = 0; rowIndex <= lastSection; rowIndex = checked((short)(rowIndex + 1)))
                {
                    // If SectionName is empty, sectionName keeps the previous row's prefix. That
                    // row's sums then overwrite the previous section's cells.
                    if (Operators.CompareString(dataTable.Rows[rowIndex]["SectionName"].ToString(), "", false) != 0)
                    {
                        // Only the text before the first '-' is kept. For example, "35(2AB)-abc"
                        // becomes "35(2AB)", and a name with no '-' is kept whole.
                        sectionName = dataTable.Rows[rowIndex]["SectionName"].ToString().Split('-')[0];
                    }
                    // Trimming removes spaces around the prefix, so "35CCC - x" still matches the
                    // "35CCC" case.
                    string trimmedSection = Strings.Trim(sectionName);
                    // Matching is exact and case-sensitive, and unmatched prefixes are ignored.
                    // Cells are assigned, not added to. If two SectionName values share a prefix,
                    // such as "35CCC-a" and "35CCC-b", the later row replaces the earlier one.
                    switch (trimmedSection)
                    {
                        case "35(1)(i)":
                            // Column 1 takes the summed AmtDebited and column 2 the summed
                            // AmtAllowable, both read through Val so that a null sum becomes 0.
                            sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35(1)(ii)":
                            sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35(1)(iia)":
                            sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35(1)(iii)":
                            sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35(1)(iv)":
                            sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        // The rows follow the case order: sub-clauses (i) to (iv) of 35(1) fill
                        // rows 0 to 4, and 35(2AA), 35(2AB), 35CCC and 35CCD fill rows 5 to 8.
                        case "35(2AA)":
                            sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35(2AB)":
                            sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35CCC":
                            sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                        case "35CCD":
                            sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dataTable.Rows[rowIndex]["AmtAllowable"].ToString());
                            break;
                    }
                }
            }
            dataTable.Dispose();
            // Both handlers are called directly with null sender and arguments. They run only
            // after every cell has been written, so whatever they do sees the finished sums, and
            // they must accept null arguments.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
