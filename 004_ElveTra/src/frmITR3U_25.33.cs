/*
 * Copies one of many section DataTables into the shared detail grid. It picks the table by the tag
 * string read from ITRDetailsTag and writes that table's text columns col1, col2 and onward into
 * sheet columns 0, 1 and onward, row for row. The grid is reset to two blank rows and grown as
 * rows arrive, then sprITRDetails_Change is called directly so whatever that handler derives from
 * the grid is refreshed. The tag and the matching DataTable must be set up before ITRDetailsLoad
 * runs. The other handlers keep dependent controls in step: the residential-status combo refills
 * its sub-status list and toggles the non-resident group, an edit in the 80RA grid refreshes a row
 * total, and a change in the DTAA grid re-sums its first column into a text box through the shared
 * counter field i.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Rebuilds the detail grid for the current tag; a tag that matches no case leaves two
        /// blank rows and the text box at "0" before the change handler runs.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Dropping to zero rows first discards the rows left by the previous tag, so the grid
            // restarts from two empty rows rather than keeping old cell text below the new data.
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            // Zeroed before filling; the handler call at the end of the method runs after every
            // branch, so it always sees the newly loaded grid.
            txtITRDetails.Text = Conversions.ToString(0);
            string iTRDetailsTag = ITRDetailsTag;
            // Inside checked, a table with 32768 or more rows raises OverflowException, either
            // when Rows.Count - 1 is cast to short or when the short counter steps past 32767.
            checked
            {
                // Each case names one DataTable and a fixed number of columns; the tag string must
                // match a case exactly, including letter case, for anything to be loaded.
                switch (iTRDetailsTag)
                {
                    case "Sal_89A":
                        // The loop bound is the last row index, so an empty table gives lastRow -1
                        // and the body never runs, leaving the two blank rows.
                        for (short lastRow = (short)(dtSal_89A.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            // Adds a row whenever the current row reaches the sheet's last row,
                            // which keeps one empty row below the data. With 2 starting rows and 3
                            // table rows, row 1 grows the sheet to 3 and row 2 grows it to 4. For
                            // n table rows, where n is at least 1, the sheet ends with n + 1 rows.
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            // ToString on a DBNull value yields an empty string, so null database
                            // values show as blank cells rather than failing.
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSal_89A.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSal_89A.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSal_89A.Rows[row]["col3"].ToString();
                        }
                        break;
                    case "LTCG_Improve":
                        // Starts this section at four rows, so the growth test only fires from row
                        // 3 onward. One to three table rows leave the sheet at four, while five
                        // rows grow it to five at row 3 and six at row 4.
                        sprITRDetails_Sheet1.RowCount = 4;
                        for (short lastRow = (short)(dtLTCG_Improve.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
                        }
                        break;
                    case "ESOP":
                        // Same three-column copy and one-spare-row growth as the Sal_89A case,
                        // reading dtESOP.
                        for (short lastRow = (short)(dtESOP.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtESOP.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtESOP.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtESOP.Rows[row]["col3"].ToString();
                        }
                        break;
                    // Two-column sections such as this one, LTCG_10dDed, STCG_6FDed, the PL_TR,
                    // PL_AOI and PL_OthEx cases and BP_Exempt copy col1 and col2 only; any further
                    // DataTable columns are ignored.
                    case "LTCG_2dDed":
                        for (short lastRow = (short)(dtLTCG_2dDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_2dDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_2dDed.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "LTCG_2a":
                        // Holds a single row. The sheet is cut to one row and only the first
                        // DataTable row is copied, so later rows in dtLTCG_2a never appear; an
                        // empty table leaves that one row blank.
                        sprITRDetails_Sheet1.RowCount = 1;
                        if (dtLTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    case "LTCG_10dDed":
                        for (short lastRow = (short)(dtLTCG_10dDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_10dDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_10dDed.Rows[row]["col2"].ToString();
                        }
                        break;
                    // Six columns per row here, col1 to col6 into sheet columns 0 to 5, with the
                    // same growth rule.
                    case "LTCG_DeemedInc":
                        for (short lastRow = (short)(dtLTCG_DeemedInc.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_DeemedInc.Rows[row]["col6"].ToString();
                        }
                        break;
                    // Nine columns per row, col1 to col9 into sheet columns 0 to 8; STCG_Land
                    // below uses the same layout with its own table.
                    case "LTCG_Land":
                        for (short lastRow = (short)(dtLTCG_Land.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Land.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Land.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Land.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Land.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_Land.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_Land.Rows[row]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 6].Text = dtLTCG_Land.Rows[row]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 7].Text = dtLTCG_Land.Rows[row]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 8].Text = dtLTCG_Land.Rows[row]["col9"].ToString();
                        }
                        break;
                    case "LTCG_LandDed":
                        for (short lastRow = (short)(dtLTCG_LandDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
                        }
                        break;
                    // Five columns per row, col1 to col5 into sheet columns 0 to 4.
                    case "STCG_DeemedCG":
                        for (short lastRow = (short)(dtSTCG_DeemedCG.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
                        }
                        break;
                    case "STCG_2a":
                        // Same single-row rule as LTCG_2a, applied to dtSTCG_2a.
                        sprITRDetails_Sheet1.RowCount = 1;
                        if (dtSTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    case "STCG_6FDed":
                        for (short lastRow = (short)(dtSTCG_6FDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "STCG_LandDed":
                        for (short lastRow = (short)(dtSTCG_LandDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
                        }
                        break;
                    case "STCG_Land":
                        for (short lastRow = (short)(dtSTCG_Land.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_Land.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_Land.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_Land.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_Land.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_Land.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtSTCG_Land.Rows[row]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 6].Text = dtSTCG_Land.Rows[row]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 7].Text = dtSTCG_Land.Rows[row]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 8].Text = dtSTCG_Land.Rows[row]["col9"].ToString();
                        }
                        break;
                    case "PL_TR_OOR":
                        for (short lastRow = (short)(dtPL_TR_OOR.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_OOR.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_OOR.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "PL_TR_ODE":
                        for (short lastRow = (short)(dtPL_TR_ODE.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_ODE.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_ODE.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "PL_AOI":
                        for (short lastRow = (short)(dtPL_AOI.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_AOI.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_AOI.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "PL_OthEx":
                        for (short lastRow = (short)(dtPL_OthEx.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthEx.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthEx.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "PL_BadD":
                        for (short lastRow = (short)(dtPL_BadD.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_BadD.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_BadD.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_BadD.Rows[row]["col3"].ToString();
                        }
                        break;
                    // Ten columns per row. Sheet column 6 is handled by the length test below, and
                    // the others copy text unchanged.
                    case "PL_OthBadD":
                        for (short lastRow = (short)(dtPL_OthBadD.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthBadD.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthBadD.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_OthBadD.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_OthBadD.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_OthBadD.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtPL_OthBadD.Rows[row]["col6"].ToString();
                            // Values in col7 longer than two characters are shown as stored.
                            // Shorter ones, including an empty or DBNull value with length 0, are
                            // passed through TPITRMod1.DecodeState, and its result is shown
                            // instead. For example, a three-character value is copied as is, while
                            // a two-character value goes through DecodeState.
                            if (Strings.Len(dtPL_OthBadD.Rows[row]["col7"].ToString()) > 2)
                            {
                                sprITRDetails_Sheet1.Cells[row, 6].Text = dtPL_OthBadD.Rows[row]["col7"].ToString();
                            }
                            else
                            {
                                sprITRDetails_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[row]["col7"].ToString());
                            }
                            sprITRDetails_Sheet1.Cells[row, 7].Text = dtPL_OthBadD.Rows[row]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 8].Text = dtPL_OthBadD.Rows[row]["col9"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 9].Text = dtPL_OthBadD.Rows[row]["col10"].ToString();
                        }
                        break;
                    // Five columns per row, col1 to col5 into sheet columns 0 to 4.
                    case "PL_44AE":
                        for (short lastRow = (short)(dtPL_44AE.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_44AE.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_44AE.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_44AE.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_44AE.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_44AE.Rows[row]["col5"].ToString();
                        }
                        break;
                    case "BP_Exempt":
                        for (short lastRow = (short)(dtBP_Exempt.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            if (row >= sprITRDetails_Sheet1.RowCount - 1)
                            {
                                sprITRDetails_Sheet1.RowCount += 1;
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
                        }
                        break;
                    case "BP_IncCredited":
                        // Fixed two-row layout: column 0 gets constant labels, and column 1 takes
                        // col2 of the DataTable row with the same index. The first table row pairs
                        // with "Dividend Income" and the second with "Other than Dividend Income".
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        // Unlike the other loops, there is no growth step here, so the sheet stays
                        // at two rows; col1 of the table is never read.
                        for (short lastRow = (short)(dtBP_IncCredited.Rows.Count - 1), row = 0; row <= lastRow; row++)
                        {
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
                        }
                        break;
                }
            }
            // Calls the grid's change handler directly with null sender and arguments, so that
            // handler must not rely on either. It runs for every tag, including one that matched
            // no case.
            sprITRDetails_Change(null, null);
        }

        /// <summary>
        /// Rebuilds the sub-status list for the chosen residential status.
        /// </summary>
        private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Clearing the list and disabling the group first means any index outside 0 to 2, such
            // as -1 when nothing is selected, leaves an empty list and a disabled group.
            cboSubResident.Items.Clear();
            grbnonResident.Enabled = false;
            switch (cboResStatus.SelectedIndex)
            {
                case 0:
                    clsITRItems.SubResident(0, cboSubResident);
                    break;
                // Index 1 is the only status that enables the non-resident group; switching back
                // to 0 or 2 leaves it disabled because of the reset above.
                case 1:
                    clsITRItems.SubResident(1, cboSubResident);
                    grbnonResident.Enabled = true;
                    break;
                case 2:
                    clsITRItems.SubResident(2, cboSubResident);
                    break;
            }
        }

        /// <summary>
        /// Keeps column 8 of the edited row equal to the sum of columns 6 and 7.
        /// </summary>
        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Val reads the leading number of each value, so "1500" and "250" give 1750, and
            // "12abc" counts as 12. The handler does not check e.Column, so editing any column
            // recomputes column 8 for that row.
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 7].Value));
        }

        /// <summary>
        /// Re-totals column 0 of the DTAA grid into txtExemptDTAA whenever the grid changes.
        /// </summary>
        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = Conversions.ToString(0);
            // i is a class field rather than a local, so it is shared with any other code that
            // uses it; this handler resets it to 0 before counting.
            i = 0;
            // Walks rows 0 to NonEmptyRowCount - 1. When that count is 0 the bound is -1, the loop
            // is skipped, and the text box stays "0".
            while (i <= checked(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1))
            {
                // The running total lives in the text box itself: each step parses its current
                // text, adds Val of the cell, and writes the sum back. For example, cells of 100,
                // 20 and 50 leave "100", then "120", then "170".
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i, 0].Value)));
                i = checked(i + 1);
            }
        }
    }
}
