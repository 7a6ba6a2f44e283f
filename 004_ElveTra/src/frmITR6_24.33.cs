/*
 * Builds the depreciation and section 35 deduction grids for the current assessee. It reads
 * depreciation rows for TPITRMod1.intAssesseeNo and TPITRMod1.strFY and splits them into a
 * plant-and-machinery set and a set of all other blocks. It adds each row's figures into fixed
 * rows of sprDPM_Sheet1 or sprDOA_Sheet1, choosing the column from the depreciation rate (and, for
 * other blocks, the block name). It then reads section 35 totals for TPITRMod1.strAY and writes
 * each section's debited and allowable amounts into a fixed row of sprDeduction35_Sheet1. Finally
 * it calls the change handlers of both depreciation sheets.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Reuses the shared TPITRMod1.strsql field for both queries, so its value after this call
        /// is the section 35 query.
        /// </summary>
        private void FillDepreciation()
        {
            // A null financial year becomes an empty string, and embedded single quotes are
            // doubled. The assessee number is appended as it stands.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + (TPITRMod1.strFY ?? "").Replace("'", "''") + "'";
            int VBmathint;
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // The block name must match exactly; any other block is handled by the second filter
            // below.
            DataRow[] drwPM = dt.Select("BlockOfAsset='Plant & Machinery'", "");
            // The sheet is reset to zero only when the query returned rows. With no rows, the
            // values already on the grid stay as they were. Column 0 is never touched.
            if (dt.Rows.Count > 0)
            {
                for (int r = 0, loopTo = sprDPM_Sheet1.RowCount - 1; r <= loopTo; r++)
                {
                    for (int c = 1, loopTo1 = sprDPM_Sheet1.ColumnCount - 1; c <= loopTo1; c++)
                        sprDPM_Sheet1.Cells[r, c].Value = 0;
                }

                foreach (DataRow item in drwPM)
                {
                    if (Conversions.ToDouble(item["DepRate"].ToString()) == 15d)
                        VBmathint = 1;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 30d)
                        VBmathint = 2;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 40d)
                        VBmathint = 3;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 45d)
                        VBmathint = 4;
                    else
                        VBmathint = -1;
                    if (VBmathint != -1)
                    {
                        // Column 4, the 45 rate, never gets an opening balance, so row 0 of that
                        // column stays at the zero set above.
                        if (VBmathint != 4)
                            sprDPM_Sheet1.Cells[0, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, VBmathint].Value) + Conversion.Val(item["OpeningBal"].ToString());
                        // Values are added, not assigned, so rows sharing a rate are summed. Two
                        // 15-rate rows with AddBef30Sep of 1000 and 500 leave cell [1,1] at 1500.
                        // Conversion.Val returns 0 for empty text. Rows 3, 6, 12 and 14 are not
                        // written here.
                        sprDPM_Sheet1.Cells[1, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[1, VBmathint].Value) + Conversion.Val(item["AddBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[2, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, VBmathint].Value) + Conversion.Val(item["SaleBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[4, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, VBmathint].Value) + Conversion.Val(item["AddAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[5, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[5, VBmathint].Value) + Conversion.Val(item["SaleAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[7, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, VBmathint].Value) + Conversion.Val(item["DeprOn30Sep"].ToString());
                        sprDPM_Sheet1.Cells[8, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[8, VBmathint].Value) + Conversion.Val(item["DeprOn31Mar"].ToString());
                        sprDPM_Sheet1.Cells[9, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, VBmathint].Value) + Conversion.Val(item["DeprOnBefore30Sep"].ToString());
                        sprDPM_Sheet1.Cells[10, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, VBmathint].Value) + Conversion.Val(item["DeprOnAfter30Sep"].ToString());
                        sprDPM_Sheet1.Cells[11, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, VBmathint].Value) + Conversion.Val(item["AdditionalDep180Days"].ToString());
                        sprDPM_Sheet1.Cells[13, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, VBmathint].Value) + Conversion.Val(item["DepDisallow"].ToString());
                        sprDPM_Sheet1.Cells[15, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, VBmathint].Value) + Conversion.Val(item["PropAggDep"].ToString());
                        sprDPM_Sheet1.Cells[16, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, VBmathint].Value) + Conversion.Val(item["Expenditure"].ToString());
                        sprDPM_Sheet1.Cells[17, VBmathint].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, VBmathint].Value) + Conversion.Val(item["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // Takes every row whose block is not plant and machinery, from the same table as
            // above.
            DataRow[] drwOT = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            // Same guard as the first sheet: the reset happens only when the query returned rows.
            if (dt.Rows.Count > 0)
            {
                for (int r = 0, loopTo2 = sprDOA_Sheet1.RowCount - 1; r <= loopTo2; r++)
                {
                    for (int c = 1, loopTo3 = sprDOA_Sheet1.ColumnCount - 1; c <= loopTo3; c++)
                        sprDOA_Sheet1.Cells[r, c].Value = 0;
                }

                foreach (DataRow item in drwOT)
                {
                    // The column depends on both rate and block name: Land at 0 goes to 1,
                    // Building at 5, 10 and 40 to 2, 3 and 4, Furniture & Fittings at 10 to 5,
                    // Intangible Assets at 25 to 6, and Ships at 20 to 7. Any other pair is
                    // skipped. The name test is case-sensitive, and & evaluates both sides, so
                    // DepRate is always converted.
                    if (Conversions.ToDouble(item["DepRate"].ToString()) == 0d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Land", false) == 0)
                        VBmathint = 1;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 5d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Building", false) == 0)
                        VBmathint = 2;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 10d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Building", false) == 0)
                        VBmathint = 3;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 40d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Building", false) == 0)
                        VBmathint = 4;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 10d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                        VBmathint = 5;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 25d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                        VBmathint = 6;
                    else if (Conversions.ToDouble(item["DepRate"].ToString()) == 20d & Operators.CompareString(item["BlockOfAsset"].ToString(), "Ships", false) == 0)
                        VBmathint = 7;
                    else
                        VBmathint = -1;
                    // A Land row writes only its opening balance (row 0) and row 15; its other
                    // figures are not carried over.
                    if (VBmathint == 1)
                    {
                        sprDOA_Sheet1.Cells[0, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, VBmathint].Value) + Conversion.Val(item["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, VBmathint].Value) + Conversion.Val(item["OpeningBal"].ToString());
                    }
                    else if (VBmathint != -1)
                    {
                        // This sheet's layout differs from the plant-and-machinery one:
                        // disallowance, PropAggDep, expenditure and capital gain go to rows 10,
                        // 12, 13 and 14, and rows 3, 6, 9 and 11 are not written.
                        sprDOA_Sheet1.Cells[0, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, VBmathint].Value) + Conversion.Val(item["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, VBmathint].Value) + Conversion.Val(item["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, VBmathint].Value) + Conversion.Val(item["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, VBmathint].Value) + Conversion.Val(item["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, VBmathint].Value) + Conversion.Val(item["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, VBmathint].Value) + Conversion.Val(item["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, VBmathint].Value) + Conversion.Val(item["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, VBmathint].Value) + Conversion.Val(item["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, VBmathint].Value) + Conversion.Val(item["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, VBmathint].Value) + Conversion.Val(item["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, VBmathint].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, VBmathint].Value) + Conversion.Val(item["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // Kept across loop passes: a row with an empty SectionName reuses the previous row's
            // section. If the first row is empty, the empty string falls to the default case.
            var sectionName = "";
            // Filters on the assessment year, not the financial year used above, and sums the
            // amounts per section name.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' group by SectionName ";
            // The fresh table is replaced at once by the result of GetTable.
            dt = new DataTable() { };
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // The upper bound is cast to short before the loop.
            for (int i = 0, loopTo4 = (short)(dt.Rows.Count - 1); i <= loopTo4; i += 1)
            {
                // Only the text before the first hyphen is kept, including any trailing space. A
                // name such as "35CCC - text" yields "35CCC ", which matches a case label that
                // ends in a space. A name with no space before the hyphen, or with no hyphen,
                // falls to the default case.
                if (Operators.CompareString(dt.Rows[i]["SectionName"].ToString(), "", false) != 0)
                    sectionName = dt.Rows[i]["SectionName"].ToString().Split('-')[0];
                switch (sectionName ?? "")
                {
                    // Each case sets column 1 to the debited sum and column 2 to the allowable sum
                    // in the section's own row, 0 through 8. Cells are assigned, not added, so a
                    // later name with the same prefix overwrites an earlier one. Rows for sections
                    // that are absent keep their prior values, since this sheet is not reset.
                    case "35(1)(i) ":
                        {
                            sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(ii) ":
                        {
                            sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iia) ":
                        {
                            sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iii) ":
                        {
                            sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iv) ":
                        {
                            sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AA) ":
                        {
                            sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AB) ":
                        {
                            sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCC ":
                        {
                            sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCD ":
                        {
                            sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }
                    // Any section outside the nine listed is ignored.
                    default:
                        {
                            break;
                        }
                }
            }

            // Disposes the section 35 table; the depreciation table was released only by
            // reassigning dt.
            dt.Dispose();
            // Both handlers get a null sender and null event args, so they run with the grids just
            // filled above.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
