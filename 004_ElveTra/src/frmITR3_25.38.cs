/*
 * Copies the form's detail DataTables into spreadsheet grids and keeps a few derived cells and
 * text boxes in step with user edits. ITRDetailsLoad reads the ITRDetailsTag field to pick one of
 * the form-level dt tables. It writes that table's col1, col2, ... values into the shared
 * sprITRDetails sheet and then calls sprITRDetails_Change itself, so a caller must set the tag and
 * fill the matching table first. The residence-status combo handler rebuilds the sub-status combo
 * through clsITRItems and turns the non-resident group box on or off. The other two Spread
 * handlers recompute values: one adds two cells of an edited spr80RA row into a third, and the
 * other sums a column of sprEmtDTAA into txtExemptDTAA, using the form member i as its loop
 * counter.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Rebuilds sprITRDetails from scratch for the current ITRDetailsTag and then hands off to
        /// the sheet's change handler. A tag that matches no case leaves two blank rows and a text
        /// box reading "0", because the reset steps below run before the switch whatever the tag
        /// is.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Dropping to zero rows and then setting two discards whatever the previous tag wrote.
            // Without it, cells from a wider layout, such as the nine-column land entries, could
            // stay visible under a narrower one.
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            // The detail text box starts at "0" for every tag, including unmatched ones, before
            // sprITRDetails_Change runs at the end of the method.
            txtITRDetails.Text = Conversions.ToString(0);
            // Each case reads its own form-level DataTable, whose columns are named col1, col2 and
            // so on; in every case, colN is written to sheet column N-1.
            switch (ITRDetailsTag)
            {
                case "Sal_89A":
                    {
                        // lastRow is Rows.Count - 1, computed through double and rounded back to
                        // int. An empty table gives -1, so the loop body never runs and the sheet
                        // keeps its two blank rows.
                        int lastRow = (int)Math.Round((double)dtSal_89A.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            // Growth rule that keeps exactly one blank row below the last filled
                            // row. Trace with RowCount 2 and three data rows: at row 0 the test 0
                            // >= 1 fails; at row 1 the test 1 >= 1 grows the sheet to 3; at row 2
                            // the test 2 >= 2 grows it to 4, giving three filled rows plus one
                            // spare. With zero or one data row, the sheet stays at two rows.
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                // The checked context makes an int overflow throw
                                // OverflowException instead of wrapping to a negative row count.
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }
                            // Sal_89A carries three values per row, col1 to col3, placed in sheet
                            // columns 0 to 2.
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSal_89A.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSal_89A.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSal_89A.Rows[row]["col3"].ToString();
                        }

                        break;
                    }
                case "LTCG_Improve":
                    {
                        // Starting at four rows sets a floor for this layout. Up to three data
                        // rows never meet the growth test (row >= 3), so RowCount stays 4. With
                        // five data rows, row 3 grows the sheet to 5 and row 4 grows it to 6.
                        sprITRDetails_Sheet1.RowCount = 4;
                        int lastRow = (int)Math.Round((double)dtLTCG_Improve.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }
                            // Four values per row here, so this layout writes to sheet columns 0
                            // to 3.
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_Improve.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_Improve.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_Improve.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_Improve.Rows[row]["col4"].ToString();
                        }

                        break;
                    }
                case "ESOP":
                    {
                        // ESOP follows the default pattern: two starting rows, one spare kept
                        // below the data, and three columns.
                        int lastRow = (int)Math.Round((double)dtESOP.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtESOP.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtESOP.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtESOP.Rows[row]["col3"].ToString();
                        }
                        break;
                    }
                case "LTCG_2dDed":
                    {
                        // This case and the other two-column cases below copy only col1 and col2
                        // into sheet columns 0 and 1.
                        int lastRow = (int)Math.Round((double)dtLTCG_2dDed.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_2dDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_2dDed.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "LTCG_2a":
                    // Single-record layout: the sheet is cut to exactly one row, with no spare,
                    // and only the first DataRow is ever read. Any further rows in dtLTCG_2a are
                    // ignored.
                    sprITRDetails_Sheet1.RowCount = 1;
                    // The count check protects Rows[0], which throws IndexOutOfRangeException on
                    // an empty table; when the table is empty, the one sheet row stays blank.
                    if (dtLTCG_2a.Rows.Count > 0)
                    {
                        sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                    }

                    break;
                case "LTCG_10dDed":
                    {
                        // Same two-column shape as LTCG_2dDed, but read from dtLTCG_10dDed.
                        int lastRow = (int)Math.Round((double)dtLTCG_10dDed.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_10dDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_10dDed.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "LTCG_DeemedInc":
                    {
                        // Six values per row, into sheet columns 0 to 5, with the usual one spare
                        // row below the data.
                        int lastRow = (int)Math.Round((double)dtLTCG_DeemedInc.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtLTCG_DeemedInc.Rows[row]["col6"].ToString();
                        }

                        break;
                    }
                case "LTCG_Land":
                    {
                        // Nine values per row, into sheet columns 0 to 8, so the sheet has to
                        // provide at least nine columns for this tag.
                        int lastRow = (int)Math.Round((double)dtLTCG_Land.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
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
                    }
                case "LTCG_LandDed":
                    {
                        // Three-column layout with the default two-row start and spare-row growth.
                        int lastRow = (int)Math.Round((double)dtLTCG_LandDed.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtLTCG_LandDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtLTCG_LandDed.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtLTCG_LandDed.Rows[row]["col3"].ToString();
                        }

                        break;
                    }
                case "STCG_DeemedCG":
                    {
                        // Five values per row, into sheet columns 0 to 4.
                        int lastRow = (int)Math.Round((double)dtSTCG_DeemedCG.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
                        }

                        break;
                    }
                case "STCG_2a":
                    // Mirrors the LTCG_2a case: one row, no spare, and only the first record of
                    // dtSTCG_2a is shown.
                    sprITRDetails_Sheet1.RowCount = 1;
                    if (dtSTCG_2a.Rows.Count > 0)
                    {
                       sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                    }

                    break;
                case "STCG_6FDed":
                    {
                        // Two columns from dtSTCG_6FDed, grown one row at a time as in the other
                        // list cases.
                        int lastRow = (int)Math.Round((double)dtSTCG_6FDed.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_6FDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_6FDed.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "STCG_LandDed":
                    {
                        // Three columns, the same shape as LTCG_LandDed, but read from
                        // dtSTCG_LandDed.
                        int lastRow = (int)Math.Round((double)dtSTCG_LandDed.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                               sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtSTCG_LandDed.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtSTCG_LandDed.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtSTCG_LandDed.Rows[row]["col3"].ToString();
                        }

                        break;
                    }
                case "STCG_Land":
                    {
                        // Same nine-column layout as LTCG_Land, filled from dtSTCG_Land instead.
                        int lastRow = (int)Math.Round((double)dtSTCG_Land.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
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
                    }
                case "PL_TR_OOR":
                    {
                        // PL_TR_OOR, PL_TR_ODE, PL_AOI and PL_OthEx all share this two-column
                        // shape; they differ only in the table they read.
                        int lastRow = (int)Math.Round((double)dtPL_TR_OOR.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_OOR.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_OOR.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "PL_TR_ODE":
                    {
                        int lastRow = (int)Math.Round((double)dtPL_TR_ODE.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_TR_ODE.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_TR_ODE.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "PL_AOI":
                    {
                        int lastRow = (int)Math.Round((double)dtPL_AOI.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_AOI.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_AOI.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "PL_OthEx":
                    {
                        int lastRow = (int)Math.Round((double)dtPL_OthEx.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthEx.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthEx.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "PL_BadD":
                    {
                        // Three values per row from dtPL_BadD.
                        int lastRow = (int)Math.Round((double)dtPL_BadD.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_BadD.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_BadD.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_BadD.Rows[row]["col3"].ToString();
                        }

                        break;
                    }
                case "PL_OthBadD":
                    {
                        // Ten values per row, into sheet columns 0 to 9, with col7 handled
                        // separately below.
                        int lastRow = (int)Math.Round((double)dtPL_OthBadD.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_OthBadD.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_OthBadD.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_OthBadD.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_OthBadD.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_OthBadD.Rows[row]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 5].Text = dtPL_OthBadD.Rows[row]["col6"].ToString();
                            // Strings.Len gives the character count of the col7 text. Values
                            // longer than two characters are shown as they are. Values of two
                            // characters or fewer, including the empty string that DBNull.ToString
                            // returns, go through TPITRMod1.DecodeState, and its result is shown
                            // instead. For example, a three-character value is copied directly,
                            // while a two-character value is decoded first.
                            if (Strings.Len(dtPL_OthBadD.Rows[row]["col7"].ToString()) > 2)
                            {
                                sprITRDetails_Sheet1.Cells[row, 6].Text = dtPL_OthBadD.Rows[row]["col7"].ToString();
                            }
                            else
                            {
                                sprITRDetails_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[row]["col7"].ToString());
                            }

                            // The remaining values col8 to col10 fill sheet columns 7 to 9, so
                            // this tag needs a sheet at least ten columns wide.
                            sprITRDetails_Sheet1.Cells[row, 7].Text = dtPL_OthBadD.Rows[row]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 8].Text = dtPL_OthBadD.Rows[row]["col9"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 9].Text = dtPL_OthBadD.Rows[row]["col10"].ToString();
                        }

                        break;
                    }
                case "PL_44AE":
                    {
                        // Five values per row, into sheet columns 0 to 4.
                        int lastRow = (int)Math.Round((double)dtPL_44AE.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtPL_44AE.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtPL_44AE.Rows[row]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 2].Text = dtPL_44AE.Rows[row]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 3].Text = dtPL_44AE.Rows[row]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 4].Text = dtPL_44AE.Rows[row]["col5"].ToString();
                        }

                        break;
                    }
                case "BP_Exempt":
                    {
                        // Two-column layout read from dtBP_Exempt.
                        int lastRow = (int)Math.Round((double)dtBP_Exempt.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            if (row >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[row, 0].Text = dtBP_Exempt.Rows[row]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_Exempt.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
                case "BP_IncCredited":
                    // Fixed two-row layout with row labels in column 0. Unlike the list cases,
                    // this one never grows the sheet or adds a spare row.
                    sprITRDetails_Sheet1.RowCount = 2;
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                    {
                        // Data rows line up with the labels by position: data row 0 goes beside
                        // "Dividend Income" and data row 1 beside the other label. Only col2 is
                        // copied, into column 1, and since the loop adds no rows, the two labelled
                        // rows are the only targets.
                        int lastRow = (int)Math.Round((double)dtBP_IncCredited.Rows.Count - 1.0);
                        for (int row = 0; row <= lastRow; row++)
                        {
                            sprITRDetails_Sheet1.Cells[row, 1].Text = dtBP_IncCredited.Rows[row]["col2"].ToString();
                        }

                        break;
                    }
            }

            // The change handler is called directly with null sender and args, so whatever it does
            // after a user change also runs after this programmatic fill. On this path the handler
            // must not rely on its arguments.
            sprITRDetails_Change(null, null);
        }

        /// <summary>
        /// Repopulates cboSubResident to match the chosen residence status and enables
        /// grbnonResident only for the second entry.
        /// </summary>
        private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Clearing the combo and disabling the group before the switch makes every selection
            // start from the same state, so switching away from index 1 disables the group again.
            cboSubResident.Items.Clear();
            grbnonResident.Enabled = false;
            // Index -1 (nothing selected) or any index above 2 matches no case, which leaves the
            // sub-status combo empty and the group disabled.
            switch (cboResStatus.SelectedIndex)
            {
                case 0:
                    // The selected index goes to clsITRItems.SubResident unchanged, together with
                    // the combo that was just cleared.
                    clsITRItems.SubResident(0, cboSubResident);
                    break;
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
        /// Keeps column 8 of the edited row equal to the sum of columns 6 and 7. The handler does
        /// not check which column was edited, so an edit in any column of the row, even column 8
        /// itself, rewrites column 8.
        /// </summary>
        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Conversion.Val reads the leading numeric part of each value. For example, 1500 and
            // 250 give 1750, "12abc" counts as 12, and text with no leading number counts as 0.
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 7].Value));
        }

        /// <summary>
        /// Recomputes txtExemptDTAA as the sum of column 0 over the sheet's used rows each time a
        /// cell of sprEmtDTAA changes.
        /// </summary>
        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Resetting to "0" first stops each Change event from adding onto the previous total.
            txtExemptDTAA.Text = Conversions.ToString(0);
            // NonEmptyRowCount - 1 is the last row index to add. A sheet with no used rows gives
            // -1, so the loop is skipped and the total stays "0".
            int lastRow = checked(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            // i is a member of the form, not a local variable, so after the loop it is left at
            // NonEmptyRowCount, where any other code that reads i will see it.
            for (i = 0; i <= lastRow; i = checked(i + 1))
            {
                // The running total goes back and forth through text on each step. For example,
                // with 100 and 250.5 in column 0, the box reads "0", then "100", then "350.5".
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i, 0].Value)));
            }
        }
    }

}
