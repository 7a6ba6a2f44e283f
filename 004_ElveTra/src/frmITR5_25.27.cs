/*
 * Loads an assessee's saved house-property loan interest, depreciation and section 35 deduction
 * figures from the database into the form's spreadsheet grids. Each loader builds its query in the
 * shared TPITRMod1.strsql from the shared assessee number and assessment or financial year, reads
 * a DataTable through Connect.GetTable, and writes values into fixed cell positions. Depreciation
 * rows are added into grid cells chosen by asset block and rate. Each loader ends by calling the
 * affected grid's change handler directly with null arguments, so those handlers run after the
 * cells hold the loaded values.
 */
namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Copies every HPIntBorrowCap row for the current assessee and assessment year into
        /// sprHPInterest_Sheet1, one grid row per record in query order, growing the grid as
        /// needed.
        /// </summary>
        private void FillHPInterestonBorrowedcapital()
        {
            // Overwrites the shared TPITRMod1.strsql, so any caller that later reads that field
            // sees this query.
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                short i;
                // The index and bound are short, so the loop assumes fewer than 32768 records.
                var loopTo = (short)(dt.Rows.Count - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    // The grid is only grown one row at a time, never shrunk, so rows beyond the
                    // record count keep whatever they held before this call.
                    if (i >= sprHPInterest_Sheet1.RowCount)
                        sprHPInterest_Sheet1.RowCount += 1;
                    sprHPInterest_Sheet1.Cells[i, 0].Text = dt.Rows[i]["HPNo"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 1].Text = dt.Rows[i]["InterestFrom"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 2].Text = dt.Rows[i]["BankName"].ToString();
                    sprHPInterest_Sheet1.Cells[i, 3].Text = dt.Rows[i]["LoanACNo"].ToString();
                    // The sanction date is copied only when IsDate accepts it; otherwise column 4
                    // of that row is left unchanged rather than cleared.
                    if (Microsoft.VisualBasic.Information.IsDate(dt.Rows[i]["LoanSanctionDate"].ToString()))
                    {
                        sprHPInterest_Sheet1.Cells[i, 4].Text = dt.Rows[i]["LoanSanctionDate"].ToString();
                    }

                    // Val takes the leading numeric part of the text and gives 0 for blank or
                    // non-numeric text, so these three amount columns always hold a number; for
                    // example "2500" becomes 2500 and "" becomes 0.
                    sprHPInterest_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["LoanTotAmt"].ToString()).ToString();
                    sprHPInterest_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["LoanOutStandingAmt"].ToString()).ToString();
                    sprHPInterest_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["IntAmt"].ToString()).ToString();
                }
            }

            // Runs the interest grid's change handler once after loading, including when the query
            // returned no rows.
            sprHPInterest_Change(null, null);
        }

        /// <summary>
        /// Fills the Plant &amp; Machinery grid (sprDPM) and the other-assets grid (sprDOA) from
        /// FinDepreciationSheet for the current financial year, then fills sprDeduction35 from
        /// DeductionSec35 for the current assessment year. Depreciation records are summed into
        /// cells, so several records with the same block and rate add up in one column.
        /// </summary>
        private void FillDepreciation()
        {
            // Depreciation uses the financial year strFY, while the section 35 query further down
            // uses the assessment year strAY.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            int RowIndex;
            var dt = Connect.GetTable(TPITRMod1.strsql);
            System.Data.DataRow[] dr;
            // DataTable.Select filters in memory on the already loaded table; no second query is
            // run for the two asset groups.
            dr = dt.Select("BlockOfAsset='Plant & Machinery'", "");
            // The test is on the whole table, so both grids are zeroed whenever any record exists
            // for the year, even if none match this group; with no records at all the grids are
            // left untouched.
            if (dt.Rows.Count > 0)
            {
                int i, j;
                // Column 0 is skipped by starting j at 1, so only columns 1 and up are reset to 0
                // before the sums are added.
                var loopTo = sprDPM_Sheet1.RowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var loopTo1 = sprDPM_Sheet1.ColumnCount - 1;
                    for (j = 1; j <= loopTo1; j++)
                        sprDPM_Sheet1.Cells[i, j].Value = 0;
                }

                // The depreciation rate picks the grid column: 15 goes to column 1, 30 to 2, 40 to
                // 3 and 45 to 4; any other rate sets -1 and the record is ignored. Row positions
                // within that column stand for the individual fields.
                foreach (System.Data.DataRow dr1 in dr)
                {
                    if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr1["DepRate"].ToString()) == 15d)
                    {
                        RowIndex = 1;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr1["DepRate"].ToString()) == 30d)
                    {
                        RowIndex = 2;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr1["DepRate"].ToString()) == 40d)
                    {
                        RowIndex = 3;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr1["DepRate"].ToString()) == 45d)
                    {
                        RowIndex = 4;
                    }
                    else
                    {
                        RowIndex = -1;
                    }

                    if (RowIndex != -1)
                    {
                        // The 45 percent column uses a shorter set of rows: no additions (rows 3
                        // and 6), no sale after 30 Sep (row 7), and AdditionalDep180Days goes to
                        // row 12 instead of row 13, with row 11 not written.
                        if (RowIndex == 4)
                        {
                            // Each cell is read back through Val and added to, so for two 30
                            // percent records with OpeningBal 1000 and 500 the cell at row 0,
                            // column 2 ends at 1500.
                            sprDPM_Sheet1.Cells[0, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[4, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[9, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[10, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[12, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[18, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
                        }
                        else
                        {
                            // For columns 1 to 3, row 12 receives DeprOnAfter30Sep and row 13
                            // receives AdditionalDep180Days.
                            sprDPM_Sheet1.Cells[0, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["OpeningBal"].ToString());
                            sprDPM_Sheet1.Cells[3, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["AddBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[4, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["SaleBef30Sep"].ToString());
                            sprDPM_Sheet1.Cells[6, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["AddAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[7, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[7, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["SaleAft30Sep"].ToString());
                            sprDPM_Sheet1.Cells[9, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[9, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOn30Sep"].ToString());
                            sprDPM_Sheet1.Cells[10, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[10, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOn31Mar"].ToString());
                            sprDPM_Sheet1.Cells[11, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[11, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOnBefore30Sep"].ToString());
                            sprDPM_Sheet1.Cells[12, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DeprOnAfter30Sep"].ToString());
                            sprDPM_Sheet1.Cells[13, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[13, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["AdditionalDep180Days"].ToString());
                            sprDPM_Sheet1.Cells[15, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["DepDisallow"].ToString());
                            sprDPM_Sheet1.Cells[17, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["PropAggDep"].ToString());
                            sprDPM_Sheet1.Cells[18, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[18, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["Expenditure"].ToString());
                            sprDPM_Sheet1.Cells[19, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr1["CapitalGainOrLoss"].ToString());
                        }
                    }
                }
            }

            // Everything that is not Plant & Machinery goes to the other-assets grid, where the
            // block name and the rate together pick the column.
            dr = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "");
            // Same whole-table test as above, so sprDOA is zeroed from column 1 onward whenever
            // the year has any depreciation record.
            if (dt.Rows.Count > 0)
            {
                int i, j;
                var loopTo2 = sprDOA_Sheet1.RowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var loopTo3 = sprDOA_Sheet1.ColumnCount - 1;
                    for (j = 1; j <= loopTo3; j++)
                        sprDOA_Sheet1.Cells[i, j].Value = 0;
                }

                // Land at 0 goes to column 1, Building at 5, 10 and 40 to columns 2 to 4,
                // Furniture & Fittings at 10 to 5, Intangible Assets at 25 to 6 and Ships at 20 to
                // 7; any other pair is skipped. For example, Building at 10 lands in column 3.
                foreach (System.Data.DataRow dr2 in dr)
                {
                    if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 0d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Land", false) == 0)
                    {
                        RowIndex = 1;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 5d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        RowIndex = 2;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 10d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        RowIndex = 3;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 40d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Building", false) == 0)
                    {
                        RowIndex = 4;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 10d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Furniture & Fittings", false) == 0)
                    {
                        RowIndex = 5;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 25d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Intangible Assets", false) == 0)
                    {
                        RowIndex = 6;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(dr2["DepRate"].ToString()) == 20d & Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dr2["BlockOfAsset"].ToString(), "Ships", false) == 0)
                    {
                        RowIndex = 7;
                    }
                    else
                    {
                        RowIndex = -1;
                    }

                    // Land only carries its opening balance, added both to row 0 and to row 15 of
                    // column 1; its other fields are not read.
                    if (RowIndex == 1)
                    {
                        sprDOA_Sheet1.Cells[0, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[15, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["OpeningBal"].ToString());
                    }
                    else if (RowIndex != -1)
                    {
                        // For all other mapped columns the field-to-row layout differs from the
                        // Plant & Machinery grid: additions are rows 1 and 4, sales rows 2 and 5,
                        // and the disallowed, aggregate, expenditure and gain or loss fields are
                        // rows 10, 12, 13 and 14.
                        sprDOA_Sheet1.Cells[0, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[1, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[2, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[7, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[8, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[10, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[13, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, RowIndex].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, RowIndex].Value) + Microsoft.VisualBasic.Conversion.Val(dr2["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // s holds the section code taken from the current row and is declared outside the
            // loop, so its value carries over between rows.
            string s = "";
            // Amounts are summed per distinct SectionName, giving one row per stored section
            // label.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' group by SectionName ";
            dt = new System.Data.DataTable();
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                short i;
                var loopTo4 = (short)(dt.Rows.Count - 1);
                for (i = 0; i <= loopTo4; i++)
                {
                    // A row with an empty SectionName does not update s, so its amounts are
                    // written to the sheet row of the previous row's section, or match no case
                    // when it is the first row.
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(dt.Rows[i]["SectionName"].ToString(), "", false) != 0)
                    {
                        // Only the text before the first hyphen is kept; for example "35(1)(ii) -
                        // Research" becomes "35(1)(ii) ", which Trim below reduces to "35(1)(ii)"
                        // and so selects sheet row 1.
                        s = dt.Rows[i]["SectionName"].ToString().Split('-')[0];
                    }

                    // Each recognised code owns one sheet row, with column 1 the amount debited
                    // and column 2 the amount allowable. Unrecognised codes are ignored. Cells are
                    // assigned, not added, so two labels sharing a code leave the later row's
                    // totals.
                    switch (Microsoft.VisualBasic.Strings.Trim(s) ?? "")
                    {
                        // This sheet is not zeroed first, so a section with no row in the query
                        // keeps whatever its cells already held.
                        case "35(1)(i)":
                            {
                                sprDeduction35_Sheet1.Cells[0, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[0, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(1)(ii)":
                            {
                                sprDeduction35_Sheet1.Cells[1, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(1)(iia)":
                            {
                                sprDeduction35_Sheet1.Cells[2, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(1)(iii)":
                            {
                                sprDeduction35_Sheet1.Cells[3, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(1)(iv)":
                            {
                                sprDeduction35_Sheet1.Cells[4, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(2AA)":
                            {
                                sprDeduction35_Sheet1.Cells[5, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[5, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35(2AB)":
                            {
                                sprDeduction35_Sheet1.Cells[6, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[6, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35CCC":
                            {
                                sprDeduction35_Sheet1.Cells[7, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }

                        case "35CCD":
                            {
                                sprDeduction35_Sheet1.Cells[8, 1].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtDebited"].ToString());
                                sprDeduction35_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(dt.Rows[i]["AmtAllowable"].ToString());
                                break;
                            }
                    }
                }
            }

            // Disposes only the deduction table; the depreciation table was replaced by it on the
            // reassignment above.
            dt.Dispose();
            // Both depreciation grids' change handlers run after all loading, whether or not any
            // records were found.
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }
    }
}
