/*
 * Loads one assessee's saved figures from three database tables into the grid sheets on this form:
 * depreciation by financial year, section 35 deductions and capital-gain set-off by assessment
 * year. Each method builds its query into the shared TPITRMod1.strsql from TPITRMod1.intAssesseeNo
 * with strFY or strAY, so those values must be set before either method runs. Connect.GetTable
 * runs the query. Each returned row is then sent to a fixed cell by matching its rate, asset
 * block, section or gain-type text. FillDepreciation resets and sums its depreciation cells and
 * then calls the sprDPM and sprDOA change handlers. CGIntraSetoff assigns its cells directly, one
 * record per row.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// The loops in this file declare their own local i, so they neither read nor change this
        /// field.
        /// </summary>
        private int i;

        /// <summary>
        /// The sheet CGIntraSetoff writes into: one row per gain or loss type and one column per
        /// amount field of the CGSetoff record.
        /// </summary>
        internal virtual SheetView sprCGSetOffLOsses_Sheet1 { get; set; }

        /// <summary>
        /// Fills three sheets. sprDPM gets Plant &amp; Machinery by rate, sprDOA gets the other
        /// asset blocks, and sprDeduction35 gets section 35 amounts. It then calls the change
        /// handlers so they run on the loaded values.
        /// </summary>
        private void FillDepreciation()
        {
            // rwblk first counts rows while cells are reset. After that it holds the target column
            // chosen from each record, or -1 to skip the record.
            int rwblk = default;
            // Filters on the financial year (strFY), unlike the section 35 and set-off queries,
            // which use the assessment year.
            TPITRMod1.strsql = "select * from FinDepreciationSheet where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            DataTable tags = Connect.GetTable(TPITRMod1.strsql);
            // The filter is taken before the row-count test. It matches the block name exactly, so
            // any other spelling falls to the NOT IN filter used for sprDOA.
            var dr1 = tags.Select("BlockOfAsset='Plant & Machinery'");
            DataRow[] dr2;
            // Cells are reset only when the query returns at least one row. With no rows, both
            // depreciation sheets keep whatever values they held before.
            if (tags.Rows.Count > 0)
            {
                int loopTo = sprDPM_Sheet1.RowCount - 1;
                for (rwblk = 0; rwblk <= loopTo; rwblk++)
                {
                    int loopTo1 = sprDPM_Sheet1.ColumnCount - 1;
                    // Column 0 is skipped, so only columns 1 onward are reset to 0.
                    for (int col = 1; col <= loopTo1; col++)
                        sprDPM_Sheet1.Cells[rwblk, col].Value = 0;
                }

                dr2 = dr1;
                foreach (DataRow dr in dr2)
                {
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 15d)       // Plant & Mach (15%)
                        rwblk = 1;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 30d) // P & M 30%
                        rwblk = 2;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d) // P & M 40%
                        rwblk = 3;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 45d)
                        rwblk = 4;
                    else
                        rwblk = -1;
                    if (rwblk != -1)
                    {
                        // The 45% column never receives an opening balance, so its row 0 keeps the
                        // 0 set by the reset.
                        if (rwblk != 4)
                        {
                            sprDPM_Sheet1.Cells[0, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, rwblk].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                        }

                        // Values are added to what the cell already holds, so records with the
                        // same rate are summed. For example, two 30% records with AddBef30Sep of
                        // 100000 and 50000 leave 150000 in row 1, column 2. Conversion.Val gives 0
                        // for empty text. Rows 3, 6, 12 and 14 are not written here and stay at
                        // the 0 from the reset.
                        sprDPM_Sheet1.Cells[1, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[1, rwblk].Value) + Conversion.Val(dr["AddBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[2, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, rwblk].Value) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                        sprDPM_Sheet1.Cells[4, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[4, rwblk].Value) + Conversion.Val(dr["AddAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[5, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[5, rwblk].Value) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                        sprDPM_Sheet1.Cells[7, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, rwblk].Value) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                        sprDPM_Sheet1.Cells[8, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[8, rwblk].Value) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                        sprDPM_Sheet1.Cells[9, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, rwblk].Value) + Conversion.Val(dr["DeprOnBefore30Sep"].ToString());
                        sprDPM_Sheet1.Cells[10, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[10, rwblk].Value) + Conversion.Val(dr["DeprOnAfter30Sep"].ToString());
                        sprDPM_Sheet1.Cells[11, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[11, rwblk].Value) + Conversion.Val(dr["AdditionalDep180Days"].ToString());
                        sprDPM_Sheet1.Cells[13, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[13, rwblk].Value) + Conversion.Val(dr["DepDisallow"].ToString());
                        sprDPM_Sheet1.Cells[15, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, rwblk].Value) + Conversion.Val(dr["PropAggDep"].ToString());
                        sprDPM_Sheet1.Cells[16, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, rwblk].Value) + Conversion.Val(dr["Expenditure"].ToString());
                        sprDPM_Sheet1.Cells[17, rwblk].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, rwblk].Value) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            // Takes every block except Plant & Machinery. The reset again depends on the whole
            // table having rows, so sprDOA is reset even when all records are Plant & Machinery.
            var dr4 = tags.Select("BlockOfAsset NOT IN('Plant & Machinery')");
            if (tags.Rows.Count > 0)
            {
                int loopTo2 = sprDOA_Sheet1.RowCount - 1;
                for (rwblk = 0; rwblk <= loopTo2; rwblk++)
                {
                    int loopTo3 = sprDOA_Sheet1.ColumnCount - 1;
                    for (int col = 1; col <= loopTo3; col++)
                        sprDOA_Sheet1.Cells[rwblk, col].Value = 0;
                }

                dr2 = dr4;
                foreach (DataRow dr in dr2)
                {
                    // A column needs both the exact rate and the exact block name. Land goes to 1,
                    // Building at 5, 10 and 40 to 2 to 4, Furniture & Fittings at 10 to 5,
                    // Intangible Assets at 25 to 6 and Ships at 20 to 7. Because & evaluates both
                    // sides, the rate is converted for every record, even when the name does not
                    // match.
                    if (Conversions.ToDouble(dr["DepRate"].ToString()) == 0d & dr["BlockOfAsset"].ToString() == "Land")       // Land
                        rwblk = 1;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 5d & dr["BlockOfAsset"].ToString() == "Building") // Build 5 %
                        rwblk = 2;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & dr["BlockOfAsset"].ToString() == "Building") // Build 10%
                        rwblk = 3;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 40d & dr["BlockOfAsset"].ToString() == "Building") // Build 40%
                        rwblk = 4;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 10d & dr["BlockOfAsset"].ToString() == "Furniture & Fittings") // Furniture 10%
                        rwblk = 5;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 25d & dr["BlockOfAsset"].ToString() == "Intangible Assets") // Intangible Assets 25 %
                        rwblk = 6;
                    else if (Conversions.ToDouble(dr["DepRate"].ToString()) == 20d & dr["BlockOfAsset"].ToString() == "Ships") // Ships 20%
                        rwblk = 7;
                    else
                        rwblk = -1;
                    // Land only adds its opening balance, to both row 0 and row 15. Its other
                    // fields are not read.
                    if (rwblk == 1)
                    {
                        sprDOA_Sheet1.Cells[0, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, rwblk].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[15, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[15, rwblk].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                    }
                    else if (rwblk != -1)
                    {
                        // These rows follow sprDOA's shorter layout, so the same field lands in a
                        // different row than in sprDPM. For example, DepDisallow goes to row 10
                        // here but to row 13 there. Rows 3, 6, 9 and 11 are left at 0.
                        sprDOA_Sheet1.Cells[0, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, rwblk].Value) + Conversion.Val(dr["OpeningBal"].ToString());
                        sprDOA_Sheet1.Cells[1, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[1, rwblk].Value) + Conversion.Val(dr["AddBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[2, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[2, rwblk].Value) + Conversion.Val(dr["SaleBef30Sep"].ToString());
                        sprDOA_Sheet1.Cells[4, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[4, rwblk].Value) + Conversion.Val(dr["AddAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[5, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[5, rwblk].Value) + Conversion.Val(dr["SaleAft30Sep"].ToString());
                        sprDOA_Sheet1.Cells[7, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, rwblk].Value) + Conversion.Val(dr["DeprOn30Sep"].ToString());
                        sprDOA_Sheet1.Cells[8, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[8, rwblk].Value) + Conversion.Val(dr["DeprOn31Mar"].ToString());
                        sprDOA_Sheet1.Cells[10, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[10, rwblk].Value) + Conversion.Val(dr["DepDisallow"].ToString());
                        sprDOA_Sheet1.Cells[12, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, rwblk].Value) + Conversion.Val(dr["PropAggDep"].ToString());
                        sprDOA_Sheet1.Cells[13, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[13, rwblk].Value) + Conversion.Val(dr["Expenditure"].ToString());
                        sprDOA_Sheet1.Cells[14, rwblk].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, rwblk].Value) + Conversion.Val(dr["CapitalGainOrLoss"].ToString());
                    }
                }
            }

            string sct;
            sct = "";
            // The GROUP BY gives one row per distinct SectionName, with both amounts summed over
            // that assessee's records for the year.
            TPITRMod1.strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' group by SectionName ";

            tags = new DataTable();
            tags.Clear();
            tags = Connect.GetTable(TPITRMod1.strsql);
            // With zero rows the bound is -1, so the loop body never runs.
            for (short i = 0; i <= (short)(tags.Rows.Count - 1); i++)
            {
                // Keeps the text before the first '-'. If SectionName is empty, sct keeps the
                // previous row's value, or "" on the first row, which matches no case.
                if (tags.Rows[i]["SectionName"].ToString() != "")
                    sct = tags.Rows[i]["SectionName"].ToString().Split('-')[0];
                // Every label ends with a space, so only names shaped like "35(1)(i) - text"
                // match. A name without the space before the dash is ignored. Cells are set rather
                // than added, and they are not reset first. If two names share the same prefix,
                // the later row wins. Sections with no row keep their earlier values.
                switch (sct ?? "")
                {
                    case "35(1)(i) ":
                    {
                        sprDeduction35_Sheet1.Cells[0, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[0, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(1)(ii) ":
                    {
                        sprDeduction35_Sheet1.Cells[1, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[1, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(1)(iia) ":
                    {
                        sprDeduction35_Sheet1.Cells[2, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[2, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(1)(iii) ":
                    {
                        sprDeduction35_Sheet1.Cells[3, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[3, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(1)(iv) ":
                    {
                        sprDeduction35_Sheet1.Cells[4, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[4, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(2AA) ":
                    {
                        sprDeduction35_Sheet1.Cells[5, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[5, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35(2AB) ":
                    {
                        sprDeduction35_Sheet1.Cells[6, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[6, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35CCC ":
                    {
                        sprDeduction35_Sheet1.Cells[7, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[7, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }

                    case "35CCD ":
                    {
                        sprDeduction35_Sheet1.Cells[8, 1].Value = Conversion.Val(tags.Rows[i]["AmtDebited"].ToString());
                        sprDeduction35_Sheet1.Cells[8, 2].Value = Conversion.Val(tags.Rows[i]["AmtAllowable"].ToString());
                        break;
                    }
                }
            }

            // The sheets are filled before these handlers run. They get null sender and event
            // arguments, so they must not rely on them.
            tags.Dispose();
            sprDPM_Change(null, null);
            sprDOA_Change(null, null);
        }

        /// <summary>
        /// Copies each CGSetoff record for the assessee and assessment year into one row of
        /// sprCGSetOffLOsses, choosing the row from TypeOfCapital. With no records, nothing is
        /// cleared or written.
        /// </summary>
        private void CGIntraSetoff()
        {
            // AssesseeNo is compared here as quoted text, unlike the unquoted number in the
            // depreciation and section 35 queries.
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable tags = new DataTable();
            tags = Connect.GetTable(TPITRMod1.strsql);
            string capitalType;
            capitalType = "";
            // rowNo is declared outside the loop and never reset. A record whose type matches no
            // case is therefore written to the previous record's row, or to row 0 if it is the
            // first record.
            short rowNo = default;
            if (tags.Rows.Count > 0)
            {
                for (short i = 0; i <= (short)(tags.Rows.Count - 1); i++)
                {
                    // DBNull.ToString() returns an empty string, so a null TypeOfCapital becomes
                    // "". The IsDBNull test sees a string, so the stored text is always what gets
                    // used.
                    capitalType = Conversions.ToString(Interaction.IIf(Information.IsDBNull(tags.Rows[i]["TypeOfCapital"].ToString()), "", tags.Rows[i]["TypeOfCapital"].ToString()));
                    // Labels must match the stored text exactly, including spacing. Compare "@ 20
                    // %" with "@20%", and note the trailing spaces on the two set-off totals. Rows
                    // 5 and 9 are never chosen.
                    switch (capitalType ?? "")
                    {
                        case "Loss to be set off":
                            {
                                rowNo = 0;
                                break;
                            }

                        // STCG @ 15 %
                        case "Short Term Capital Gain @ 15 %":
                            {
                                rowNo = 1;
                                break;
                            }
                        // STCG 20%
                        case "Short Term Capital Gain @ 20 %":
                            {
                                rowNo = 2;
                                break;
                            }
                        // Short Term 30 %
                        case "Short Term Capital Gain @ 30 %":
                            {
                                rowNo = 3;
                                break;
                            }
                        // Short Term Applicable
                        case "Short Term Capital Gain @ App.":
                            {
                                rowNo = 4;
                                break;
                            }
                        // Long Term 10 %
                        case "Long Term Capital Gain @ 10%":
                            {
                                rowNo = 6;
                                break;
                            }
                        // Long Term 12.5%
                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                rowNo = 7;
                                break;
                            }
                        // Long Term 20%
                        case "Long Term Capital Gain @20%":
                            {
                                rowNo = 8;
                                break;
                            }
                        // Total Loss Setoff
                        case "Total Loss set off ":
                            {
                                rowNo = 10;
                                break;
                            }
                        // Loss Remaining after Setoff
                        case "Loss remaining after set off ":
                            {
                                rowNo = 11;
                                break;
                            }
                    }
                    // Each amount column is assigned, not added, so a later record of the same
                    // type replaces an earlier one. Columns 7 and 11 are not written.
                    // Conversion.Val turns a null or non-numeric field into 0.
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 2].Value = Conversion.Val(tags.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 3].Value = Conversion.Val(tags.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 4].Value = Conversion.Val(tags.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 5].Value = Conversion.Val(tags.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 6].Value = Conversion.Val(tags.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 8].Value = Conversion.Val(tags.Rows[i]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 9].Value = Conversion.Val(tags.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 10].Value = Conversion.Val(tags.Rows[i]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[rowNo, 12].Value = Conversion.Val(tags.Rows[i]["CGafterSetOff"].ToString());
                }
            }
        }
    }
}
