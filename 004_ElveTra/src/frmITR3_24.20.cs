/*
 * Loads the current assessee's depreciation and section 35 deduction figures from the database
 * into three spreadsheet grids on the form. Depreciation rows for the financial year are split by
 * asset block. Plant & Machinery rows are summed into sprDPM by rate, and every other block goes
 * into sprDOA by block and rate pair; each grid is first zeroed from column 1 onward. Section 35
 * totals for the assessment year are grouped by section and written into fixed rows of
 * sprDeduction35. The assessee number, FY and AY are read from shared fields on TPITRMod1, and the
 * two depreciation grids' change handlers run at the end.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {

        /// <summary>
        /// Reads the depreciation sheet once and fills both depreciation grids by adding each
        /// matching database row into cells, so several rows with the same rate or block accumulate
        /// into one column. The section 35 grid instead gets one assigned value per section, with
        /// no reset beforehand.
        /// </summary>
        private void FillDepreciation()
        {
            // Selects every depreciation row for the current assessee and financial year; the
            // filtering by block and rate happens afterwards in memory, through DataTable.Select
            // and the mapping below.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";

            int intRow;

            DataTable dtb = Connect.GetTable(TPITRMod1.strsql);
            DataRow[] dRow, dRowOtherAssets;
            // Plant & Machinery rows are picked out before the count check. The check below tests
            // the whole table, so an empty result leaves both depreciation grids holding whatever
            // values they had before.
            dRow = dtb.Select("BlockOfAsset='Plant & Machinery'", "");

            if (Operators.ConditionalCompareObjectGreater(dtb.Rows.Count, 0, false))
            {
                int iR, iC;

                // Zeroes every row from column 1 to the last column so the additions below start
                // from 0; column 0 is skipped and keeps its contents.
                var loopTo = sprDPM_Sheet1.RowCount - 1;
                for (iR = 0; iR <= loopTo; iR++)
                {
                    var loopTo1 = sprDPM_Sheet1.ColumnCount - 1;
                    for (iC = 1; iC <= loopTo1; iC++)
                        sprDPM_Sheet1.Cells[iR, iC].Value = 0;
                }

                foreach (DataRow dr in dRow)
                {
                    // MAPPING DEPRATE TO COLUMN NUMBER
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 15d)
                        intRow = 1;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 30d)
                        intRow = 2;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d)
                        intRow = 3;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 45d)
                        intRow = 4;
                    else
                        intRow = -1;

                    if (intRow != -1)
                    {
                        // The 45 percent column receives only grid rows 0, 4, 9, 13, 15, 17, 18
                        // and 19. Its rows for additions and the other depreciation figures stay
                        // at the 0 set by the reset.
                        if (intRow == 4)
                        {
                            // Each cell is read back through Val and the row's amount is added to
                            // it. With two 45 percent rows whose OpeningBal are 1000 and 500, the
                            // cell ends at 1500.
                            sprDPM_Sheet1.Cells[0, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, intRow].Value)) + Conversion.Val(dr["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[4, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, intRow].Value)) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, intRow].Value)) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, intRow].Value)) + Conversion.Val(dr["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, intRow].Value)) + Conversion.Val(dr["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, intRow].Value)) + Conversion.Val(dr["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[18, intRow].Value)) + Conversion.Val(dr["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, intRow].Value)) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                        }
                        else
                        {
                            // Columns 1 to 3 receive fourteen fields, in rows 0, 3, 4, 6, 7, 9 to
                            // 13, 15 and 17 to 19. Among rows 0 to 19, rows 1, 2, 5, 8, 14 and 16
                            // are never written here and stay at 0.
                            sprDPM_Sheet1.Cells[0, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, intRow].Value)) + Conversion.Val(dr["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[3, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, intRow].Value)) + Conversion.Val(dr["AddBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[4, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, intRow].Value)) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[6, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, intRow].Value)) + Conversion.Val(dr["AddAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[7, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, intRow].Value)) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, intRow].Value)) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, intRow].Value)) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[11, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, intRow].Value)) + Conversion.Val(dr["DeprOnBefore30Sep"].ToString());
                            sprDPM_Sheet1.Cells[12, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, intRow].Value)) + Conversion.Val(dr["DeprOnAfter30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, intRow].Value)) + Conversion.Val(dr["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, intRow].Value)) + Conversion.Val(dr["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, intRow].Value)) + Conversion.Val(dr["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[18, intRow].Value)) + Conversion.Val(dr["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, intRow].Value)) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                        }
                    }
                }
            }

            // OTHER ASSETS

            dRowOtherAssets = dtb.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");

            // Same whole-table guard as above: the other-assets grid is cleared whenever any
            // depreciation row exists, even if none of them belongs to a block other than Plant &
            // Machinery.
            if (Operators.ConditionalCompareObjectGreater(dtb.Rows.Count, 0, false))
            {
                int iR, iC;

                // Cleared the same way as the plant grid, with column 0 excluded.
                var loopTo2 = sprDOA_Sheet1.RowCount - 1;
                for (iR = 0; iR <= loopTo2; iR++)
                {
                    var loopTo3 = sprDOA_Sheet1.ColumnCount - 1;
                    for (iC = 1; iC <= loopTo3; iC++)
                        sprDOA_Sheet1.Cells[iR, iC].Value = 0;
                }

                // A column is chosen from block name and rate together, and the name is compared
                // case-sensitively. Land at 0 goes to column 1; Building at 5, 10 and 40 goes to
                // columns 2, 3 and 4; Furniture & Fittings at 10 goes to 5; Intangible Assets at
                // 25 goes to 6; Ships at 20 goes to 7. Any other pair, such as Building at 15,
                // maps to -1 and is ignored.
                foreach (DataRow dr in dRowOtherAssets)
                {
                    // MAPPING DEPRATE TO COLUMN NUMBER
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 0d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Land", false) == 0)
                        intRow = 1;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 5d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        intRow = 2;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        intRow = 3;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                        intRow = 4;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                        intRow = 5;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 25d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                        intRow = 6;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 20d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Ships", false) == 0)
                        intRow = 7;
                    else
                        intRow = -1;

                    // Land only contributes its opening balance. Grid row 15 is then set to the
                    // running total in row 0, so Land rows with 100 and 50 leave both row 0 and
                    // row 15 at 150.
                    if (intRow == 1)
                    {
                        sprDOA_Sheet1.Cells[0, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, intRow].Value)) + Conversion.Val(dr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, intRow].Value));
                    }
                    else if (intRow != -1)
                    {
                        // The other mapped columns get eleven fields, laid out differently from
                        // the plant grid: rows 0, 1, 2, 4, 5, 7, 8, 10, 12, 13 and 14.
                        sprDOA_Sheet1.Cells[0, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, intRow].Value)) + Conversion.Val(dr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, intRow].Value)) + Conversion.Val(dr["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, intRow].Value)) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, intRow].Value)) + Conversion.Val(dr["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, intRow].Value)) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[7, intRow].Value)) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[8, intRow].Value)) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[10, intRow].Value)) + Conversion.Val(dr["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, intRow].Value)) + Conversion.Val(dr["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[13, intRow].Value)) + Conversion.Val(dr["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, intRow].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, intRow].Value)) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // SECTION 35
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' group by SectionName ";
            dtb = new DataTable();
            dtb.Clear();
            // Section 35 totals are filtered by assessment year rather than financial year, and
            // the query itself sums them per SectionName.
            dtb = Connect.GetTable(TPITRMod1.strsql);

            string xType = "";
            // With no rows the bound is -1 and the body never runs. The section 35 grid is not
            // reset here, so it then keeps its earlier contents.
            for (var i = 0; i <= (int)Math.Round((double)dtb.Rows.Count - 1); i++)
            {
                // The section code is the text before the first hyphen, trimmed in the switch; a
                // SectionName of "35(2AB) - text" yields "35(2AB)" and fills row 6. An empty
                // SectionName keeps xType from the previous row, so that row's sums overwrite the
                // previous row's cells.
                if (Operators.CompareString(dtb.Rows[(int)i]["SectionName"].ToString(), "", false) != 0)
                    xType = dtb.Rows[(int)i]["SectionName"].ToString().Split(new[] { '-' })[0];

                switch (Strings.Trim(xType))
                {
                    // Each recognised code writes its debited sum to column 1 and its allowable
                    // sum to column 2 of a fixed row, numbered 0 through 8 in case order. Cells
                    // are assigned, not added, so when two SectionNames share a code only the
                    // later row's values remain. Codes not listed are skipped.
                    case "35(1)(i)":
                        {
                            sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(ii)":
                        {
                            sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iia)":
                        {
                            sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iii)":
                        {
                            sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iv)":
                        {
                            sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AA)":
                        {
                            sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AB)":
                        {
                            sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCC":
                        {
                            sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCD":
                        {
                            sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dtb.Rows[(int)i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dtb.Rows[(int)i]["AmtAllowable"].ToString());
                            break;
                        }
                }
            }

            dtb.Dispose();

            // The change handlers are invoked with null sender and arguments, after both
            // depreciation grids and the section 35 grid have been filled.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
