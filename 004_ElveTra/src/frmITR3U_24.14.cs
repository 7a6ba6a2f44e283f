/*
 * Loads the current assessee's depreciation records for the financial year and sums them into two
 * grids: one for plant and machinery and one for the other asset blocks. The depreciation rate,
 * and for the second grid also the block name, picks the column each record goes into. Section 35
 * deduction totals for the assessment year are then copied into a third grid. Both depreciation
 * grids are zeroed before summing, because every write adds to the value already in the cell. The
 * grids' change handlers are called last, so they see the finished values.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Builds its query from the shared TPITRMod1 fields (assessee number, FY, and later AY)
        /// and leaves the last SQL text in TPITRMod1.strsql. Single quotes in FY and AY are doubled
        /// before they go into the query text.
        /// </summary>
        private void FillDepreciation()
        {
            // ASSET DEPRECIATION RELATED
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and FY='" + (TPITRMod1.strFY ?? "").Replace("'", "''") + "'";

            // Grid column for the current record; -1 means the rate or block did not match, and
            // the record is skipped.
            int iDepType;
            // One fetch serves both grids; each grid takes its own part of the table through an
            // in-memory DataTable.Select filter.
            DataTable rs = Connect.GetTable(TPITRMod1.strsql);
            // Exact match on the block name, so only rows whose BlockOfAsset text equals 'Plant &
            // Machinery' land in the first grid.
            DataRow[] foundRows = rs.Select("BlockOfAsset='Plant & Machinery'", "");

            // The reset depends on the whole table, not on foundRows. If the query returns no rows
            // at all, neither grid is cleared and any earlier values stay.
            if (rs.Rows.Count > 0)
            {
                // Zeroes every cell from column 1 onward and leaves column 0 untouched. Without
                // this, calling the method twice would double every total, because the loop below
                // adds to cell values.
                for (int i = 0; i <= sprDPM_Sheet1.RowCount - 1; i++)
                {
                    for (int j = 1; j <= sprDPM_Sheet1.ColumnCount - 1; j++)
                    {
                        sprDPM_Sheet1.Cells[i, j].Value = 0;
                    }
                }
                // Several records with the same rate add into the same column. For example, two
                // 15% records with opening balances of 1000 and 500 give 1500 in row 0, column 1.
                foreach (var row in foundRows)
                {
                    {
                        if (Conversions.ToDouble(row["DepRate"].ToString()) == 15.00)
                        {
                            iDepType = 1;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 30.00)
                        {
                            iDepType = 2;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 40.00)
                        {
                            iDepType = 3;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 45.00)
                        {
                            iDepType = 4;
                        }
                        else
                        {
                            iDepType = -1;
                        }

                        if (iDepType != -1)
                        {
                            // Column 4 is filled on a reduced set of rows: 0, 4, 9, 13, 15, 17, 18
                            // and 19. It gets no additions and no sales after 30th Sep, and none
                            // of rows 10 to 12.
                            if (iDepType == 4)
                            {
                                // Conversion.Val reads the leading number of the text and returns
                                // 0 for empty or non-numeric text. A null field turns into an
                                // empty string and so adds nothing. For example, a cell holding
                                // 1000 plus an OpeningBal of "250" becomes 1250.
                                sprDPM_Sheet1.Cells[0, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, iDepType].Value) + Conversion.Val(row["OpeningBal"].ToString()); // Opening Balance
                                sprDPM_Sheet1.Cells[4, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, iDepType].Value) + Conversion.Val(row["SaleBef30Sep"].ToString()); // Sold before 30th Sep
                                sprDPM_Sheet1.Cells[9, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, iDepType].Value) + Conversion.Val(row["DeprOn30Sep"].ToString());
                                sprDPM_Sheet1.Cells[13, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, iDepType].Value) + Conversion.Val(row["AdditionalDep180Days"].ToString()); // Additional Dep > 180 days
                                sprDPM_Sheet1.Cells[15, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, iDepType].Value) + Conversion.Val(row["DepDisallow"].ToString()); // Depreciation Disallowed
                                sprDPM_Sheet1.Cells[17, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[17,iDepType].Value) + Conversion.Val(row["PropAggDep"].ToString());
                                sprDPM_Sheet1.Cells[18, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, iDepType].Value) + Conversion.Val(row["Expenditure"].ToString()); // Expenditure incurred in connection with Transfer
                                sprDPM_Sheet1.Cells[19, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, iDepType].Value) + Conversion.Val(row["CapitalGainOrLoss"].ToString());
                            }
                            else
                            {
                                // Columns 1 to 3 take the full set of rows: additions and sales
                                // before and after 30th Sep, and the depreciation values in rows 9
                                // to 12. Rows this branch never writes, such as 1, 2, 5 and 8,
                                // stay at the zero set by the reset.
                                sprDPM_Sheet1.Cells[0, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, iDepType].Value) + Conversion.Val(row["OpeningBal"].ToString()); // Opening Balance
                                sprDPM_Sheet1.Cells[3, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[3, iDepType].Value) + Conversion.Val(row["AddBef30Sep"].ToString());
                                sprDPM_Sheet1.Cells[4, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, iDepType].Value) + Conversion.Val(row["SaleBef30Sep"].ToString()); // Sold before 30th Sep
                                sprDPM_Sheet1.Cells[6, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[6, iDepType].Value) + Conversion.Val(row["AddAft30Sep"].ToString());
                                sprDPM_Sheet1.Cells[7, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, iDepType].Value) + Conversion.Val(row["SaleAft30Sep"].ToString()); // Sold on or after 1st Oct
                                sprDPM_Sheet1.Cells[9, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, iDepType].Value) + Conversion.Val(row["DeprOn30Sep"].ToString());
                                sprDPM_Sheet1.Cells[10, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, iDepType].Value) + Conversion.Val(row["DeprOn31Mar"].ToString());
                                sprDPM_Sheet1.Cells[11, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, iDepType].Value) + Conversion.Val(row["DeprOnBefore30Sep"].ToString());
                                sprDPM_Sheet1.Cells[12, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, iDepType].Value) + Conversion.Val(row["DeprOnAfter30Sep"].ToString());
                                sprDPM_Sheet1.Cells[13, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, iDepType].Value) + Conversion.Val(row["AdditionalDep180Days"].ToString()); // Additional Dep > 180 days
                                sprDPM_Sheet1.Cells[15, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, iDepType].Value) + Conversion.Val(row["DepDisallow"].ToString()); // Depreciation Disallowed
                                sprDPM_Sheet1.Cells[17, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, iDepType].Value) + Conversion.Val(row["PropAggDep"].ToString());
                                sprDPM_Sheet1.Cells[18, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[18, iDepType].Value) + Conversion.Val(row["Expenditure"].ToString()); // Expenditure incurred in connection with Transfer
                                sprDPM_Sheet1.Cells[19, iDepType].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, iDepType].Value) + Conversion.Val(row["CapitalGainOrLoss"].ToString());
                            }
                        }
                    }
                }
            }

            // Takes the rows the first filter left out, so each non-plant block is sent to the
            // second grid.
            foundRows = rs.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            // Same rule as for the first grid: the clearing runs only when the query returned at
            // least one row.
            if (rs.Rows.Count > 0)
            {
                // Clears the second grid from column 1 onward, for the same reason as the first:
                // the values below are summed into it.
                for (int i = 0; i <= sprDOA_Sheet1.RowCount - 1; i++)
                {
                    for (int j = 1; j <= sprDOA_Sheet1.ColumnCount - 1; j++)
                    {
                        sprDOA_Sheet1.Cells[i, j].Value = 0;
                    }
                }
                foreach (var row in foundRows)
                {
                    {
                        // A record needs both an exact block name (case-sensitive, since the
                        // compare flag is false) and an exact rate. Land at 0 → 1; Building at 5,
                        // 10 and 40 → 2, 3 and 4; Furniture & Fittings at 10 → 5; Intangible
                        // Assets at 25 → 6; Ships at 20 → 7. For example, Building at 10 goes to
                        // column 3, while Furniture & Fittings at 15 is skipped. The
                        // non-short-circuit & still parses DepRate for every test.
                        if (Conversions.ToDouble(row["DepRate"].ToString()) == 0.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Land", false) == 0)
                        {
                            iDepType = 1;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 5.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Building", false) == 0)
                        {
                            iDepType = 2;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 10.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Building", false) == 0)
                        {
                            iDepType = 3;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 40.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Building", false) == 0)
                        {
                            iDepType = 4;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 10.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                        {
                            iDepType = 5;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 25.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                        {
                            iDepType = 6;
                        }
                        else if (Conversions.ToDouble(row["DepRate"].ToString()) == 20.00 & Operators.CompareString(row["BlockOfAsset"].ToString(), "Ships", false) == 0)
                        {
                            iDepType = 7;
                        }
                        else
                        {
                            iDepType = -1;
                        }

                        // Land has no depreciation columns to fill. Its opening balance is added
                        // to both row 0 and row 15, and nothing else is written for it.
                        if (iDepType == 1)
                        {
                            sprDOA_Sheet1.Cells[0, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, iDepType].Value) + Conversion.Val(row["OpeningBal"].ToString()); // Opening Balance
                            sprDOA_Sheet1.Cells[15, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[15, iDepType].Value) + Conversion.Val(row["OpeningBal"].ToString());
                        }
                        else if (iDepType != -1)
                        {
                            // Other blocks fill rows 0, 1, 2, 4, 5, 7, 8, 10, 12, 13 and 14. Their
                            // row numbers differ from the plant grid's, so the two branches cannot
                            // share row indexes.
                            sprDOA_Sheet1.Cells[0, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, iDepType].Value) + Conversion.Val(row["OpeningBal"].ToString()); // Opening Balance
                            sprDOA_Sheet1.Cells[1, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, iDepType].Value) + Conversion.Val(row["AddBef30Sep"].ToString());
                            sprDOA_Sheet1.Cells[2, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, iDepType].Value) + Conversion.Val(row["SaleBef30Sep"].ToString()); // Sold before 30th Sep
                            sprDOA_Sheet1.Cells[4, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, iDepType].Value) + Conversion.Val(row["AddAft30Sep"].ToString()); // Added on or after 1st Oct
                            sprDOA_Sheet1.Cells[5, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, iDepType].Value) + Conversion.Val(row["SaleAft30Sep"].ToString()); // Sold on or after 1st Oct
                            sprDOA_Sheet1.Cells[7, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, iDepType].Value) + Conversion.Val(row["DeprOn30Sep"].ToString());
                            sprDOA_Sheet1.Cells[8, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, iDepType].Value) + Conversion.Val(row["DeprOn31Mar"].ToString());
                            sprDOA_Sheet1.Cells[10, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, iDepType].Value) + Conversion.Val(row["DepDisallow"].ToString()); // Depreciation Disallowed
                            sprDOA_Sheet1.Cells[12, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, iDepType].Value) + Conversion.Val(row["PropAggDep"].ToString());
                            sprDOA_Sheet1.Cells[13, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, iDepType].Value) + Conversion.Val(row["Expenditure"].ToString()); // Expenditure incurred in connection with Transfer
                            sprDOA_Sheet1.Cells[14, iDepType].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, iDepType].Value) + Conversion.Val(row["CapitalGainOrLoss"].ToString());
                        }
                    }
                }
            }

            // This query filters on the assessment year, not the financial year used above, and
            // sums the debited and allowable amounts per distinct SectionName.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' group by SectionName ";
            DataTable rs1 = new DataTable();
            rs1.Clear();
            // The empty table made above is replaced by the fetched one, so only this result is
            // used below.
            rs1 = Connect.GetTable(TPITRMod1.strsql);
            // Declared outside the loop, so a row with an empty SectionName keeps the previous
            // row's section. That row's amounts are then written over the previous section's
            // cells.
            string selectedSec = "";
            // The short counter limits the loop to 32767 rows before the counter overflows.
            for (short i = 0; i <= rs1.Rows.Count - 1; i++)
            {
                if (Operators.CompareString(rs1.Rows[i]["SectionName"].ToString(), "", false) != 0)
                {
                    // Keeps the text before the first '-'. For example, "35(2AA) - something"
                    // becomes "35(2AA) ", which the Trim below turns into "35(2AA)".
                    selectedSec = rs1.Rows[i]["SectionName"].ToString().Split('-')[0];
                }

                // Each known section has its own grid row (0 to 8), with the debited amount in
                // column 1 and the allowable amount in column 2. Names that match no case are
                // ignored. This grid is never cleared, so rows with no matching data keep whatever
                // they held before.
                switch (Strings.Trim(selectedSec))
                {
                    case "35(1)(i)":
                        {
                            // These writes assign values rather than add them. If two section
                            // names share the same prefix before '-', the later row overwrites the
                            // earlier one.
                            sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(ii)":
                        {
                            sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iia)":
                        {
                            sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iii)":
                        {
                            sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    case "35(1)(iv)":
                        {
                            sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }

                    // The 35(2AA) and 35(2AB) cases fill rows 5 and 6; the 35CCC and 35CCD cases
                    // below fill rows 7 and 8.
                    case "35(2AA)":
                        {
                            sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }
                    case "35(2AB)":
                        {
                            sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }
                    case "35CCC":
                        {
                            sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }
                    case "35CCD":
                        {
                            sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(rs1.Rows[i]["AmtDebited"].ToString());
                            sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(rs1.Rows[i]["AmtAllowable"].ToString());
                            break;
                        }
                }
            }

            // Frees the deduction table once its values are copied. The depreciation table rs is
            // not disposed here.
            rs1.Dispose();
            // The change handlers are called directly with a null sender and null event arguments,
            // after both grids are fully summed. They must not use either argument, and any work
            // they do on the grids sees the final totals.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
