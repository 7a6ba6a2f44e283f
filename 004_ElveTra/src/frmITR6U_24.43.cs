/*
 * Loads the depreciation records of the current assessee and financial year and sums them into two
 * grids. Plant and machinery rows go into sprDPM by rate, and every other block goes into sprDOA
 * by block name and rate. It then loads the section 35 deduction totals for the assessment year
 * into sprDeduction35, one grid row per recognised section. Last, it invokes the change handlers
 * of both depreciation grids with null arguments, so those handlers must accept a null sender and
 * null event args.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        private void FillDepreciation()
        {
            // The assessee number is inserted as it stands, while single quotes in the year are
            // doubled so that the value stays a valid SQL string literal.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + (TPITRMod1.strFY ?? "").Replace("'", "''") + "'";
            int intIndex;
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // DataTable.Select matches the block name exactly; the ampersand sits inside a quoted
            // literal, so the filter expression treats it as plain text.
            DataRow[] drRow = dt.Select("BlockOfAsset='Plant & Machinery'");
            // The test is on the whole table, not on drRow, so the grid is zeroed even when there
            // are no plant and machinery rows; when the table is empty, the grid keeps whatever
            // values it already had.
            if (dt.Rows.Count > 0)
            {
                // Every row is reset from column 1 onwards; column 0 is never reset, and every
                // later write targets columns 1 and up.
                for (int intRow = 0, loopTo = sprDPM_Sheet1.RowCount - 1; intRow <= loopTo; intRow++)
                    for (int intCol = 1, loopTo1 = sprDPM_Sheet1.ColumnCount - 1; intCol <= loopTo1; intCol++)
                        sprDPM_Sheet1.Cells[intRow, intCol].Value = 0;
                foreach (var dr in drRow)
                {
                    // The rate must equal one of four values exactly: 15 maps to column 1, 30 to
                    // 2, 40 to 3 and 45 to 4. Any other rate gives -1, and that record is skipped.
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 15d)
                    {
                        intIndex = 1;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 30d)
                    {
                        intIndex = 2;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d)
                    {
                        intIndex = 3;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 45d)
                    {
                        intIndex = 4;
                    }
                    else
                    {
                        intIndex = -1;
                    }

                    // Each cell is its current value plus the record's field, so records with the
                    // same rate add up. For example, two 15% records with opening balances 1000
                    // and 500 leave row 0, column 1 at 1500. Conversion.Val reads text that is not
                    // numeric as 0.
                    if (intIndex != -1)
                    {
                        // The 45% column never receives an opening balance, so its row 0 stays at
                        // the 0 written by the reset.
                        if (intIndex != 4)
                        {
                            sprDPM_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                        }

                        // Rows 3, 6, 12 and 14 are never written here, so after the reset they
                        // hold 0.
                        sprDPM_Sheet1.Cells[1, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[1, intIndex].Value) + Conversion.Val(dr["AddBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[2, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, intIndex].Value) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[4, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, intIndex].Value) + Conversion.Val(dr["AddAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[5, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[5, intIndex].Value) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[7, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, intIndex].Value) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                        sprDPM_Sheet1.Cells[8, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[8, intIndex].Value) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                        sprDPM_Sheet1.Cells[9, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, intIndex].Value) + Conversion.Val(dr["DeprOnBefore30Sep"].ToString());
                        sprDPM_Sheet1.Cells[10, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, intIndex].Value) + Conversion.Val(dr["DeprOnAfter30Sep"].ToString());
                        sprDPM_Sheet1.Cells[11, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, intIndex].Value) + Conversion.Val(dr["AdditionalDep180Days"].ToString());
                        sprDPM_Sheet1.Cells[13, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, intIndex].Value) + Conversion.Val(dr["DepDisallow"].ToString());
                        sprDPM_Sheet1.Cells[15, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, intIndex].Value) + Conversion.Val(dr["PropAggDep"].ToString());
                        sprDPM_Sheet1.Cells[16, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, intIndex].Value) + Conversion.Val(dr["Expenditure"].ToString());
                        sprDPM_Sheet1.Cells[17, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, intIndex].Value) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // This is the complement of the first filter: every block except plant and machinery,
            // placed next in the second grid.
            drRow = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')");
            if (dt.Rows.Count > 0)
            {
                // The same reset as the first grid, and it too runs whenever the table has any
                // rows at all.
                for (int intRow = 0, loopTo2 = sprDOA_Sheet1.RowCount - 1; intRow <= loopTo2; intRow++)
                    for (int intCol = 1, loopTo3 = sprDOA_Sheet1.ColumnCount - 1; intCol <= loopTo3; intCol++)
                        sprDOA_Sheet1.Cells[intRow, intCol].Value = 0;
                foreach (var dr in drRow)
                {
                    // A column is chosen by rate and block name together, so Building at 10% goes
                    // to column 3, while Furniture & Fittings at 10% goes to column 5. The
                    // non-short-circuit & evaluates both sides. CompareString with false does a
                    // binary, case-sensitive comparison, so "building" would fall through to -1.
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 0d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Land", false) == 0)
                    {
                        intIndex = 1;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 5d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        intIndex = 2;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        intIndex = 3;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        intIndex = 4;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                    {
                        intIndex = 5;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 25d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                    {
                        intIndex = 6;
                    }
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 20d & Operators.CompareString(dr["BlockOfAsset"].ToString(), "Ships", false) == 0)
                    {
                        intIndex = 7;
                    }
                    else
                    {
                        intIndex = -1;
                    }

                    // The Land column takes only the opening balance, in rows 0 and 15; its other
                    // rows keep the 0 from the reset.
                    if (intIndex == 1)
                    {
                        sprDOA_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(dr["OpeningBal"].ToString()); ;
                        sprDOA_Sheet1.Cells[15, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                    }
                    else if (intIndex != -1)
                    {
                        // The row layout here differs from the plant and machinery grid:
                        // disallowed depreciation goes to row 10, aggregate depreciation to 12,
                        // expenditure to 13 and capital gain or loss to 14. Rows 3, 6, 9 and 11
                        // are not written.
                        sprDOA_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, intIndex].Value) + Conversion.Val(dr["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, intIndex].Value) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, intIndex].Value) + Conversion.Val(dr["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, intIndex].Value) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, intIndex].Value) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, intIndex].Value) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, intIndex].Value) + Conversion.Val(dr["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, intIndex].Value) + Conversion.Val(dr["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, intIndex].Value) + Conversion.Val(dr["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, intIndex].Value) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // Declared outside the loop: a record with an empty SectionName keeps the section of
            // the previous record and writes over that grid row. Before any non-empty name it is
            // "", which matches no case.
            string strSection = "";
            // Amounts are summed per SectionName and filtered by assessment year, unlike the
            // depreciation query, which filters by financial year.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable " + "FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' group by SectionName ";
            dt = new DataTable();
            dt.Clear(); dt = Connect.GetTable(TPITRMod1.strsql);
            for (int j = 0, loopTo4 = (short)(dt.Rows.Count - 1); j <= loopTo4; j++)
            {
                if (Operators.CompareString(dt.Rows[j]["SectionName"].ToString(), "", false) != 0)
                {
                    // Only the text before the first hyphen is kept, including any trailing space.
                    // For example, a name "35CCC - text" yields "35CCC ", which matches the case
                    // for grid row 7. Sections that match no case are ignored.
                    strSection = dt.Rows[j]["SectionName"].ToString().Split('-')[0];
                }
                // Each case label ends with a space, because the kept text still holds the space
                // that came before the hyphen.
                switch (strSection ?? "")
                {
                    case "35(1)(i) ":
                        {
                            // Values are assigned, not added, and this grid is not reset first, so
                            // a section absent from the query result keeps whatever value its row
                            // held before.
                            sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(ii) ":
                        {
                            sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iia) ":
                        {
                            sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iii) ":
                        {
                            sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iv) ":
                        {
                            sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AA) ":
                        {
                            sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(2AB) ":
                        {
                            sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCC ":
                        {
                            sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35CCD ":
                        {
                            sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dt.Rows[j]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dt.Rows[j]["AmtAllowable"].ToString());
                            break;
                        }
                }
            }
            // The change handlers run only after both grids have been filled, so their handling
            // works on the totals just loaded.
            dt.Dispose();
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
