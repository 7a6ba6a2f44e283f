/*
 * Loads one assessee's depreciation rows for the financial year in TPITRMod1.strFY and the section
 * 35 deduction sums for the assessment year in TPITRMod1.strAY, and writes them into three
 * FarPoint grids on the form. Plant & Machinery rows are summed into sprDPM by rate column, all
 * other blocks into sprDOA by block and rate, and deduction totals into sprDeduction35 by section.
 * The shared TPITRMod1.strsql field holds each query before Connect.GetTable runs it. The two
 * depreciation grids' Change handlers run last, after all cells are written.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {

        /// <summary>
        /// Doubles every single quote so the value fits inside a single-quoted SQL literal, for
        /// example a'b becomes a''b; null becomes an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Fills both depreciation grids from one query and the deduction grid from a second one.
        /// It then runs the depreciation grids' Change handlers.
        /// </summary>
        private void FillDepreciation()
        {
            DataRow[] dtrPM;
            DataRow[] dtrOA;
            // The assessee number is numeric and goes in unquoted; only the FY text is escaped.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + SqlText(TPITRMod1.strFY) + "'";
            // Target column index in the current grid; -1 marks a row whose rate or block has no
            // column and is skipped.
            int tRate;
            DataTable dtbDep = Connect.GetTable(TPITRMod1.strsql);
            // The empty sort string leaves the order of the selected rows unspecified; order does
            // not matter because values are summed.
            dtrPM = dtbDep.Select("BlockOfAsset='Plant & Machinery'", "");
            // The grid is zeroed only when the table has any rows at all. With no rows, earlier
            // values stay; if only other-asset rows exist, this grid is still zeroed.
            if (dtbDep.Rows.Count > 0)
            {
                // Every cell from column 1 onward is reset to 0 before summing. Column 0 is not
                // touched.
                int m = sprDPM_Sheet1.RowCount - 1;
                for (int i = 0; i <= m; i++)
                {
                    int n = sprDPM_Sheet1.ColumnCount - 1;
                    for (int j = 1; j <= n; j++)
                        sprDPM_Sheet1.Cells[i, j].Value = 0;
                }
                foreach (DataRow dtr in dtrPM)
                {
                    if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 15)
                        tRate = 1;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 30)
                        tRate = 2;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 40)
                        tRate = 3;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 45)
                        tRate = 4;
                    else
                        tRate = -1;
                    if (tRate != -1)
                    {
                        // The 45% column receives only opening balance, sales before 30 Sep and
                        // the depreciation, disallowance, aggregate, expenditure and gain rows.
                        // Rows 3, 6, 7, 10, 11 and 12 stay 0 there.
                        if (tRate == 4)
                        {
                            // Each cell adds the row's field to its current value, so rows with
                            // the same rate accumulate. Two 15% rows with opening balances 1000
                            // and 500 leave cell [0,1] at 1500. Conversion.Val returns 0 for empty
                            // or non-numeric text.
                            sprDPM_Sheet1.Cells[0, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, tRate].Value) + Conversion.Val(dtr["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[4, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, tRate].Value) + Conversion.Val(dtr["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, tRate].Value) + Conversion.Val(dtr["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, tRate].Value) + Conversion.Val(dtr["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, tRate].Value) + Conversion.Val(dtr["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, tRate].Value) + Conversion.Val(dtr["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, tRate].Value) + Conversion.Val(dtr["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, tRate].Value) + Conversion.Val(dtr["CapitalGainOrLoss"].ToString());
                        }
                        else
                        {
                            // Columns 1 to 3 take the full set of fields, including additions and
                            // sales on either side of 30 Sep.
                            sprDPM_Sheet1.Cells[0, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, tRate].Value) + Conversion.Val(dtr["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[3, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[3, tRate].Value) + Conversion.Val(dtr["AddBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[4, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, tRate].Value) + Conversion.Val(dtr["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[6, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[6, tRate].Value) + Conversion.Val(dtr["AddAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[7, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, tRate].Value) + Conversion.Val(dtr["SaleAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, tRate].Value) + Conversion.Val(dtr["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, tRate].Value) + Conversion.Val(dtr["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[11, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, tRate].Value) + Conversion.Val(dtr["DeprOnBefore30Sep"].ToString());
                            sprDPM_Sheet1.Cells[12, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, tRate].Value) + Conversion.Val(dtr["DeprOnAfter30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, tRate].Value) + Conversion.Val(dtr["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, tRate].Value) + Conversion.Val(dtr["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, tRate].Value) + Conversion.Val(dtr["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, tRate].Value) + Conversion.Val(dtr["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, tRate].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, tRate].Value) + Conversion.Val(dtr["CapitalGainOrLoss"].ToString());
                        }
                    }
                }
            }
            // Selects every block other than Plant & Machinery, so each row of the table goes to
            // exactly one of the two grids.
            dtrOA = dtbDep.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            // The same clearing rule as above applies to the other-assets grid.
            if (dtbDep.Rows.Count > 0)
            {
                // Zeroes every cell from column 1 onward; column 0 keeps its contents.
                int m1 = sprDOA_Sheet1.RowCount - 1;
                for (int i = 0; i <= m1; i++)
                {
                    int n = sprDOA_Sheet1.ColumnCount - 1;
                    for (int j = 1; j <= n; j++)
                        sprDOA_Sheet1.Cells[i, j].Value = 0;
                }
                foreach (DataRow dtr in dtrOA)
                {
                    // Both the block name and the rate must match, and the name comparison is
                    // binary, so it is case-sensitive. Building at 10 goes to column 3, while
                    // Furniture & Fittings at 10 goes to column 5. A Building row at 20 matches
                    // nothing and is skipped. The non-short-circuit & converts DepRate on every
                    // test.
                    if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 0d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Land", false) == 0)
                        tRate = 1;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 5d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        tRate = 2;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 10d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        tRate = 3;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 40d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        tRate = 4;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 10d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                        tRate = 5;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 25d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                        tRate = 6;
                    else if (Conversions.ToDouble(dtr["DepRate"].ToString()) == 20d & Operators.CompareString(dtr["BlockOfAsset"].ToString(), "Ships", false) == 0)
                        tRate = 7;
                    else
                        tRate = -1;
                    // A Land row writes only rows 0 and 15. Row 15 is assigned from row 0, which
                    // already includes this row, rather than from its own previous value.
                    if (tRate == 1)
                    {
                        sprDOA_Sheet1.Cells[0, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, tRate].Value) + Conversion.Val(dtr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, tRate].Value) + Conversion.Val(dtr["OpeningBal"].ToString());
                    }
                    else if (tRate != -1)
                    {
                        // Rows 3, 6, 9 and 11 of the other-asset columns are never written here
                        // and stay 0.
                        sprDOA_Sheet1.Cells[0, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, tRate].Value) + Conversion.Val(dtr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, tRate].Value) + Conversion.Val(dtr["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, tRate].Value) + Conversion.Val(dtr["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, tRate].Value) + Conversion.Val(dtr["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, tRate].Value) + Conversion.Val(dtr["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, tRate].Value) + Conversion.Val(dtr["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, tRate].Value) + Conversion.Val(dtr["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, tRate].Value) + Conversion.Val(dtr["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, tRate].Value) + Conversion.Val(dtr["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, tRate].Value) + Conversion.Val(dtr["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, tRate].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, tRate].Value) + Conversion.Val(dtr["CapitalGainOrLoss"].ToString());
                    }
                }
            }
            // This query groups the deduction rows by full section name and filters on the
            // assessment year, not the financial year used above.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + SqlText(TPITRMod1.strAY) + "' group by SectionName ";
            dtbDep = new DataTable();
            dtbDep.Clear();
            // dtbDep now holds the deduction sums. The depreciation rows are no longer needed
            // because both grids are filled.
            dtbDep = Connect.GetTable(TPITRMod1.strsql);
            // Declared outside the loop, so a row with an empty SectionName reuses the previous
            // row's section. If the first row's name is empty, it stays "" and matches nothing.
            string SectionName_TempVar = "";
            // The checked cast raises an overflow if there are more than 32768 rows. With zero
            // rows it gives -1 and the loop body never runs.
            short lastRow = checked((short)(dtbDep.Rows.Count - 1));
            for (short i = 0; i <= lastRow; i++)
            {
                if (Operators.CompareString(dtbDep.Rows[i]["SectionName"].ToString(), "", false) != 0)
                {
                    // Keeps the text before the first hyphen, so "35(1)(ii)-text" becomes
                    // "35(1)(ii)". The next line trims spaces around it.
                    SectionName_TempVar = dtbDep.Rows[i]["SectionName"].ToString().Split('-')[0];
                }

                string _Switch_Expression = Strings.Trim(SectionName_TempVar);
                // Each recognised section has a fixed row, 0 to 8, with the debited amount in
                // column 1 and the allowable amount in column 2. Values are assigned, not added,
                // so a later row with the same prefix overwrites an earlier one. Unrecognised
                // sections are ignored. This grid is never cleared, so rows for sections absent
                // from the result keep their previous values.
                if (_Switch_Expression == "35(1)(i)")
                {
                    sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(1)(ii)")
                {
                    sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(1)(iia)")
                {
                    sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(1)(iii)")
                {
                    sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(1)(iv)")
                {
                    sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(2AA)")
                {
                    sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35(2AB)")
                {
                    sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35CCC")
                {
                    sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
                else if (_Switch_Expression == "35CCD")
                {
                    sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dtbDep.Rows[i]["AmtDebited"].ToString());
                    sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dtbDep.Rows[i]["AmtAllowable"].ToString());
                }
            }
            // Releases the deduction table once all its values have been copied into the grid.
            dtbDep.Dispose();
            // Called after all three grids are filled, so both handlers see the loaded values.
            // They receive null for the sender and the event arguments.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
