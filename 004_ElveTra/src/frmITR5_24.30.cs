/*
 * Loads an assessee's saved depreciation and section 35 deduction figures into three spreadsheet
 * grids on the form. FillDepreciation first reads FinDepreciationSheet rows for the assessee and
 * financial year. It zeroes the plant and machinery grid and the other-assets grid, then adds each
 * row's amounts into a column picked by depreciation rate, and for other assets also by block
 * name. Next it reads DeductionSec35 totals grouped by section for the assessment year and writes
 * them into fixed rows of the deduction grid. The shared TPITRMod1 fields intAssesseeNo, strFY and
 * strAY must be set before the call, and TPITRMod1.strsql is overwritten by both queries.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        private void FillDepreciation()
        {
            // The financial year is put into a quoted SQL literal, so each single quote in it is
            // doubled to keep the literal closed; the assessee number is inserted as it stands.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY.Replace("'", "''") + "'";
            
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Only rows whose block name is exactly 'Plant & Machinery' are kept; when the query
            // returns nothing, r is simply empty.
            DataRow[] r = dt.Select("BlockOfAsset='Plant & Machinery'", "");
            int intIndex;

            // Both grid sections test the size of the whole result, so any returned row at all,
            // even one that is not plant and machinery, resets this grid to zero. With no rows,
            // both grids keep whatever they held before.
            if (dt.Rows.Count > 0)
            {
                // Initialize Plant & Machinery
                for (int i = 0; i <= sprDPM_Sheet1.RowCount - 1; i++)
                {
                    // The column loop starts at 1, so column 0 is never reset or written.
                    for (int j = 1; j <= sprDPM_Sheet1.ColumnCount - 1; j++)
                    {
                        sprDPM_Sheet1.Cells[i, j].Value = 0;
                    }
                }

                // Amounts are added to the cell rather than assigned, so several rows with the
                // same rate build up in one column; two 15% rows with opening balances 1000 and
                // 500 leave 1500 in row 0, column 1.
                foreach (var row in r)
                {
                    // Rate picks the column: 15 gives 1, 30 gives 2, 40 gives 3 and 45 gives 4.
                    // Any other rate, such as 20, gives -1 and the row is skipped. The test is
                    // exact equality on doubles, so 15.0 matches but 15.5 does not.
                    if (Convert.ToDouble(row["DepRate"]) == 15) { intIndex = 1; }
                    else if (Convert.ToDouble(row["DepRate"]) == 30) { intIndex = 2; }
                    else if (Convert.ToDouble(row["DepRate"]) == 40) { intIndex = 3; }
                    else if (Convert.ToDouble(row["DepRate"]) == 45) { intIndex = 4; }
                    else { intIndex = -1; }

                    if (intIndex != -1)
                    {
                        // The 45% column takes a shorter set of fields: no additions, no sale
                        // after 30 Sep and no split depreciation. AdditionalDep180Days lands in
                        // row 12 here, while in columns 1 to 3 row 12 holds DeprOnAfter30Sep and
                        // row 13 holds AdditionalDep180Days.
                        if (intIndex == 4)
                        {
                            // Conversion.Val turns both the cell's current value and the database
                            // field into doubles before adding, so the running sum stays numeric
                            // whatever type the cell holds.
                            sprDPM_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(row["OpeningBal"]);
                            sprDPM_Sheet1.Cells[4, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, intIndex].Value) + Conversion.Val(row["SaleBef30Sep"]);
                            sprDPM_Sheet1.Cells[9, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, intIndex].Value) + Conversion.Val(row["DeprOn30Sep"]);
                            sprDPM_Sheet1.Cells[10, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, intIndex].Value) + Conversion.Val(row["DeprOn31Mar"]);
                            sprDPM_Sheet1.Cells[12, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, intIndex].Value) + Conversion.Val(row["AdditionalDep180Days"]);
                            sprDPM_Sheet1.Cells[15, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, intIndex].Value) + Conversion.Val(row["DepDisallow"]);
                            sprDPM_Sheet1.Cells[17, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, intIndex].Value) + Conversion.Val(row["PropAggDep"]);
                            sprDPM_Sheet1.Cells[18, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, intIndex].Value) + Conversion.Val(row["Expenditure"]);
                            sprDPM_Sheet1.Cells[19, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, intIndex].Value) + Conversion.Val(row["CapitalGainOrLoss"]);
                        }
                        else
                        {
                            // Rows not written in this branch, such as 1, 2, 5, 8, 14 and 16, keep
                            // the zero set by the reset loop.
                            sprDPM_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(row["OpeningBal"]);
                            sprDPM_Sheet1.Cells[3, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[3, intIndex].Value) + Conversion.Val(row["AddBef30Sep"]);
                            sprDPM_Sheet1.Cells[4, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, intIndex].Value) + Conversion.Val(row["SaleBef30Sep"]);
                            sprDPM_Sheet1.Cells[6, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[6, intIndex].Value) + Conversion.Val(row["AddAft30Sep"]);
                            sprDPM_Sheet1.Cells[7, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, intIndex].Value) + Conversion.Val(row["SaleAft30Sep"]);
                            sprDPM_Sheet1.Cells[9, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, intIndex].Value) + Conversion.Val(row["DeprOn30Sep"]);
                            sprDPM_Sheet1.Cells[10, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, intIndex].Value) + Conversion.Val(row["DeprOn31Mar"]);
                            sprDPM_Sheet1.Cells[11, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, intIndex].Value) + Conversion.Val(row["DeprOnBefore30Sep"]);
                            sprDPM_Sheet1.Cells[12, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, intIndex].Value) + Conversion.Val(row["DeprOnAfter30Sep"]);
                            sprDPM_Sheet1.Cells[13, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, intIndex].Value) + Conversion.Val(row["AdditionalDep180Days"]);
                            sprDPM_Sheet1.Cells[15, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, intIndex].Value) + Conversion.Val(row["DepDisallow"]);
                            sprDPM_Sheet1.Cells[17, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, intIndex].Value) + Conversion.Val(row["PropAggDep"]);
                            sprDPM_Sheet1.Cells[18, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, intIndex].Value) + Conversion.Val(row["Expenditure"]);
                            sprDPM_Sheet1.Cells[19, intIndex].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, intIndex].Value) + Conversion.Val(row["CapitalGainOrLoss"]);
                        }
                    }
                }
            }

            // Every row whose block is not plant and machinery goes to the other-assets grid, but
            // the mapping below keeps only known block and rate pairs.
            r = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");

            if (dt.Rows.Count > 0)
            {
                // Initialize Depreciation on Other Assets
                for (int i = 0; i <= sprDOA_Sheet1.RowCount - 1; i++)
                {
                    for (int j = 1; j <= sprDOA_Sheet1.ColumnCount - 1; j++)
                    {
                        sprDOA_Sheet1.Cells[i, j].Value = 0;
                    }
                }

                foreach (var row in r)
                {
                    // The column depends on both rate and block name: Land at 0 gives 1, Building
                    // at 5, 10 and 40 gives 2, 3 and 4, Furniture & Fittings at 10 gives 5,
                    // Intangible Assets at 25 gives 6 and Ships at 20 gives 7. Names are compared
                    // exactly and case-sensitively, so a Building row at 15% gives -1 and is
                    // dropped. The non-short-circuit & evaluates both sides for every test.
                    if (Convert.ToDouble(row["DepRate"]) == 0 & row["BlockOfAsset"].ToString() == "Land") { intIndex = 1; }
                    else if (Convert.ToDouble(row["DepRate"]) == 5 & row["BlockOfAsset"].ToString() == "Building") { intIndex = 2; }
                    else if (Convert.ToDouble(row["DepRate"]) == 10 & row["BlockOfAsset"].ToString() == "Building") { intIndex = 3; }
                    else if (Convert.ToDouble(row["DepRate"]) == 40 & row["BlockOfAsset"].ToString() == "Building") { intIndex = 4; }
                    else if (Convert.ToDouble(row["DepRate"]) == 10 & row["BlockOfAsset"].ToString() == "Furniture & Fittings") { intIndex = 5; }
                    else if (Convert.ToDouble(row["DepRate"]) == 25 & row["BlockOfAsset"].ToString() == "Intangible Assets") { intIndex = 6; }
                    else if (Convert.ToDouble(row["DepRate"]) == 20 & row["BlockOfAsset"].ToString() == "Ships") { intIndex = 7; }
                    else { intIndex = -1; }

                    // The Land column gets only its opening balance; none of the addition, sale or
                    // depreciation rows are filled for it.
                    if (intIndex == 1)
                    {
                        sprDOA_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(row["OpeningBal"]);
                        sprDOA_Sheet1.Cells[15, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(row["OpeningBal"]);
                    }
                    else if (intIndex != -1)
                    {
                        // This grid uses a different row layout from the plant and machinery grid:
                        // additions before 30 Sep go to row 1 and sales before 30 Sep to row 2.
                        // Rows 3, 6, 9 and 11 are not written here.
                        sprDOA_Sheet1.Cells[0, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, intIndex].Value) + Conversion.Val(row["OpeningBal"]);
                        sprDOA_Sheet1.Cells[1, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, intIndex].Value) + Conversion.Val(row["AddBef30Sep"]);
                        sprDOA_Sheet1.Cells[2, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, intIndex].Value) + Conversion.Val(row["SaleBef30Sep"]);
                        sprDOA_Sheet1.Cells[4, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, intIndex].Value) + Conversion.Val(row["AddAft30Sep"]);
                        sprDOA_Sheet1.Cells[5, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, intIndex].Value) + Conversion.Val(row["SaleAft30Sep"]);
                        sprDOA_Sheet1.Cells[7, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, intIndex].Value) + Conversion.Val(row["DeprOn30Sep"]);
                        sprDOA_Sheet1.Cells[8, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, intIndex].Value) + Conversion.Val(row["DeprOn31Mar"]);
                        sprDOA_Sheet1.Cells[10, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, intIndex].Value) + Conversion.Val(row["DepDisallow"]);
                        sprDOA_Sheet1.Cells[12, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, intIndex].Value) + Conversion.Val(row["PropAggDep"]);
                        sprDOA_Sheet1.Cells[13, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, intIndex].Value) + Conversion.Val(row["Expenditure"]);
                        sprDOA_Sheet1.Cells[14, intIndex].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, intIndex].Value) + Conversion.Val(row["CapitalGainOrLoss"]);
                    }
                }
            }

            // Set Deduction Sec35
            string strSection35Type = "";

            // The rows are filtered by assessment year (strAY), not by the financial year used
            // above. Amounts are summed per SectionName, with quotes in the year doubled as
            // before.
            TPITRMod1.strsql = "SELECT SectionName," +
                             "sum(AmtDebited) as AmtDebited," +
                             "sum(AmtAllowable) as AmtAllowable " +
                             "FROM DeductionSec35 " +
                             "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo +
                             " AND AY = '" + TPITRMod1.strAY.Replace("'", "''") + "' " +
                             "group by SectionName " ;


            dt = new DataTable();
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);

            // The deduction grid is not reset first, so rows for sections absent from this result
            // keep their earlier values.
            if (dt.Rows.Count > 0)
            {
                for (short i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    // strSection35Type lives outside the loop and changes only for non-empty
                    // names. A row with an empty name therefore reuses the previous row's section
                    // and overwrites that row's cells. If the first row's name is empty, the value
                    // is "" and no case matches.
                    if (dt.Rows[i]["SectionName"].ToString() != "")
                    {
                        // Only the text before the first hyphen is kept; for example "35(2AB)-lab"
                        // gives "35(2AB)", and a name with no hyphen is used whole.
                        strSection35Type = dt.Rows[i]["SectionName"].ToString().Split('-')[0];
                    }

                    // The match is exact and case-sensitive after trimming, and unknown sections
                    // are ignored. Each known section owns one grid row from 0 to 8, with the
                    // debited amount in column 1 and the allowable amount in column 2. Values are
                    // assigned, not added, so two section names sharing the same prefix land on
                    // the same row and the later one wins.
                    switch (Strings.Trim(strSection35Type))
                    {
                        case "35(1)(i)":
                            {
                                // A NULL sum converts to an empty string, which Val reads as 0.
                                sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(1)(ii)":
                            {
                                sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(1)(iia)":
                            {
                                sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(1)(iii)":
                            {
                                sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(1)(iv)":
                            {
                                sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(2AA)":
                            {
                                sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35(2AB)":
                            {
                                sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                        case "35CCC":
                            {
                                sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35CCD":
                            {
                                sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                    }
                }

            }
            dt.Dispose();

            // Both change handlers are called directly, only after all cells are filled, with null
            // for sender and event arguments. Any code added to those handlers must therefore work
            // without either argument.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
