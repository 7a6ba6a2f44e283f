/*
 * Fills the sprITRDetails grid from one of many form-level DataTables, picked by the string held
 * in ITRDetailsTag. ITRDetailsLoad first resets the grid to two rows and txtITRDetails to 0. A
 * switch on the tag then copies the matching table's col1..colN values, as text, into grid columns
 * 0..N-1 row by row. Most branches add rows as they go, so one empty row is left after the data,
 * while a few fix the row count instead. Afterwards the grid's change handler is called directly,
 * so callers must set ITRDetailsTag and fill the chosen table before calling.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Loads the details grid for whichever section ITRDetailsTag names, using the DataTable
        /// whose field name carries the same suffix after "dt". Each branch maps table column
        /// "colK" to grid column K-1 and table row i to grid row i, so the grid shows the table's
        /// rows in their own order. A tag that matches no case leaves two empty rows. Any branch
        /// throws if its table is null or lacks one of the colK columns it reads.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Dropping to zero rows before setting two means the row count left by an earlier
            // load, for example twelve rows from a larger table, is not carried into this one.
            sprITRDetails_Sheet1.RowCount = 0;
            // Two is the starting size the growing branches build on: with it, a single data row
            // still leaves one empty row below it.
            sprITRDetails_Sheet1.RowCount = 2;

            // The text box is reset before any rows are copied, so it reads 0 when the change
            // handler runs at the end, unless that handler sets it.
            txtITRDetails.Text = Conversions.ToString(0);

            // The tag is read once into a local, so every comparison below uses the same value.
            string strTag = ITRDetailsTag;

            // A null tag becomes the empty string, which no case matches, so nothing is copied and
            // the method still goes on to the handler call. Matching is exact and case-sensitive:
            // "bs_othreserve" would match nothing.
            switch (strTag ?? "")
            {

                // Two-column branch: col1 and col2 go to grid columns 0 and 1, one grid row per
                // table row.
                case "BS_OthReserve":
                    {
                        for (int i = 0; i <= dtBS_OthReserve.Rows.Count - 1; i++)
                        {
                            // Keeps one spare row after the row being written. Trace for three
                            // table rows with RowCount 2: at i=0, 0>=1 is false; at i=1, 1>=1
                            // grows it to 3; at i=2, 2>=2 grows it to 4. The result is rows 0-2
                            // filled and row 3 empty. With no table rows the loop never runs and
                            // two empty rows remain.
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            // ToString on each field gives the cell text, so numbers are shown in
                            // the string form the DataTable value produces, not formatted here.
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBS_OthReserve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBS_OthReserve.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Four-column branch that starts from a larger fixed grid than the others.
                case "LTCG_Improve":
                    {
                        // Starts at four rows instead of two, so up to three table rows fit
                        // without growing. Four table rows trigger growth only at i=3 (3>=3),
                        // ending with five rows and one empty.
                        sprITRDetails_Sheet1.RowCount = 4;
                        // Copies col1..col4 into grid columns 0..3 under the same spare-row rule
                        // as the other growing branches.
                        for (int i = 0; i <= dtLTCG_Improve.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                        }

                        break;
                    }
                // Single-row branch: the grid is cut to exactly one row, so no spare row is left.
                case "LTCG_2a":
                    {
                        // Setting one row here also drops the second row that the reset at the top
                        // added.
                        sprITRDetails_Sheet1.RowCount = 1;
                        // The guard leaves the one grid row empty when the table has no rows. Only
                        // table row 0 is read, so any further rows in the table are not shown.
                        if (dtLTCG_2a.Rows.Count > 0)
                        {
                            // Just col1 and col2 of the first row are shown, in grid columns 0 and
                            // 1.
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }
                // Same one-row layout as the LTCG_2a branch, read from dtSTCG_2a: at most the
                // first table row is shown, and no row is added.
                case "STCG_2a":
                    {
                        // Forces the grid to one row whatever the table size.
                        sprITRDetails_Sheet1.RowCount = 1;
                        if (dtSTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column growing branch, same layout as BS_OthReserve.
                case "LTCG_9dDed":
                    {
                        // Loops over every table row. Rows.Count - 1 as the upper bound means an
                        // empty table skips the loop entirely.
                        for (int i = 0; i <= dtLTCG_9dDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_9dDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_9dDed.Rows[i]["col2"].ToString();
                        }

                        break;
                    }


                // Five-column branch: col1..col5 go to grid columns 0..4.
                case "LTCG_DeemedInc":
                    {
                        // Five table rows end with six grid rows, the last one empty, by the
                        // spare-row rule.
                        for (int i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                        }

                        break;
                    }
                // Nine-column branch: col1..col9 go to grid columns 0..8, so the table must have
                // all nine colK columns.
                case "LTCG_Land":
                    {
                        // Each table row fills all nine cells of its grid row before the next row
                        // is handled.
                        for (int i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Land.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Land.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Land.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Land.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_Land.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_Land.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtLTCG_Land.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtLTCG_Land.Rows[i]["col8"].ToString();
                            // The highest column read here is col9, which lands in grid column 8.
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtLTCG_Land.Rows[i]["col9"].ToString();
                        }

                        break;
                    }
                // Three-column branch: col1..col3 go to grid columns 0..2.
                case "LTCG_LandDed":
                    {
                        // Starts from the two rows set at the top, so one table row still leaves
                        // an empty second row.
                        for (int i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                // Five-column branch with the same layout as LTCG_DeemedInc, read from
                // dtSTCG_DeemedCG.
                case "STCG_DeemedCG":
                    {
                        // Grows the grid one row at a time, so n table rows leave n+1 grid rows
                        // when n is at least one.
                        for (int i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                        }

                        break;
                    }
                // Two-column branch reading dtSTCG_6FDed.
                case "STCG_6FDed":
                    {
                        // Zero table rows leave the two empty rows from the reset.
                        for (int i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Three-column branch, laid out like LTCG_LandDed.
                case "STCG_LandDed":
                    {
                        // Row growth follows the shared rule: a row is added whenever i reaches
                        // RowCount - 1.
                        for (int i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                        }

                        break;
                    }
                // Nine-column branch with the same shape as LTCG_Land, read from dtSTCG_Land.
                case "STCG_Land":
                    {
                        // Each pass writes grid row i, so the table's row order becomes the grid's
                        // row order.
                        for (int i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_Land.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_Land.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_Land.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_Land.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_Land.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtSTCG_Land.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtSTCG_Land.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtSTCG_Land.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtSTCG_Land.Rows[i]["col9"].ToString();
                        }

                        break;
                    }
                // Two-column branch. This branch and the PLIAS_ one after it read different tables
                // but lay out the grid the same way.
                case "PL_TR_OOR":
                    {
                        // Copies col1 and col2 of each row into grid columns 0 and 1.
                        for (int i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Same two-column layout as PL_TR_OOR, read from dtPLIAS_TR_OOR.
                case "PLIAS_TR_OOR":
                    {
                        for (int i = 0; i <= dtPLIAS_TR_OOR.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_OOR.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_OOR.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPL_TR_ODE, paired with PLIAS_TR_ODE below.
                case "PL_TR_ODE":
                    {
                        for (int i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_TR_ODE, same shape as the branch above.
                case "PLIAS_TR_ODE":
                    {
                        for (int i = 0; i <= dtPLIAS_TR_ODE.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_ODE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_ODE.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPL_AOI.
                case "PL_AOI":
                    {
                        for (int i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_AOI, matching PL_AOI.
                case "PLIAS_AOI":
                    {
                        for (int i = 0; i <= dtPLIAS_AOI.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_AOI.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_AOI.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPL_OthEx.
                case "PL_OthEx":
                    {
                        for (int i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_OthEx, matching PL_OthEx.
                case "PLIAS_OthEx":
                    {
                        for (int i = 0; i <= dtPLIAS_OthEx.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_OthEx.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_OthEx.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPL_BadD.
                case "PL_BadD":
                    {
                        for (int i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_BadD, matching PL_BadD.
                case "PLIAS_BadD":
                    {
                        for (int i = 0; i <= dtPLIAS_BadD.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_BadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_BadD.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_ItemsRecls, with no PL_ counterpart in this
                // switch.
                case "PLIAS_ItemsRecls":
                    {
                        for (int i = 0; i <= dtPLIAS_ItemsRecls.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsRecls.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsRecls.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtPLIAS_ItemsNotRecls.
                case "PLIAS_ItemsNotRecls":
                    {
                        for (int i = 0; i <= dtPLIAS_ItemsNotRecls.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Ten-column branch, the widest here: col1..col10 go to grid columns 0..9.
                case "PL_OthBadD":
                    {
                        // Two table rows end with three grid rows: growth happens only at i=1,
                        // where 1>=1.
                        for (int i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtPL_OthBadD.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                            // col10 maps to grid column 9, which keeps the colK to K-1 rule at
                            // two-digit column names.
                            sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                        }

                        break;
                    }
                // Ten-column branch matching PL_OthBadD, read from dtPLIAS_OthBadD.
                case "PLIAS_OthBadD":
                    {
                        // Same spare-row growth as every looping branch except BP_IncCredited.
                        for (int i = 0; i <= dtPLIAS_OthBadD.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_OthBadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_OthBadD.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPLIAS_OthBadD.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPLIAS_OthBadD.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPLIAS_OthBadD.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtPLIAS_OthBadD.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtPLIAS_OthBadD.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtPLIAS_OthBadD.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtPLIAS_OthBadD.Rows[i]["col9"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 9].Text = dtPLIAS_OthBadD.Rows[i]["col10"].ToString();
                        }

                        break;
                    }
                // Five-column branch: col1..col5 of dtPL_44AE go to grid columns 0..4.
                case "PL_44AE":
                    {
                        for (int i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
                        }

                        break;
                    }
                // Five-column branch matching PL_44AE, read from dtPLIAS_44AE.
                case "PLIAS_44AE":
                    {
                        for (int i = 0; i <= dtPLIAS_44AE.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_44AE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_44AE.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPLIAS_44AE.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPLIAS_44AE.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPLIAS_44AE.Rows[i]["col5"].ToString();
                        }

                        break;
                    }
                // Two-column branch for dtBP_Exempt.
                case "BP_Exempt":
                    {
                        for (int i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Fixed two-row branch: the first column holds labels set in code, and only the
                // second column comes from the table.
                case "BP_IncCredited":
                    {
                        // Re-sets two rows so the two labels below always have a row each.
                        sprITRDetails_Sheet1.RowCount = 2;
                        // The labels are literal text, so row 0 is always "Dividend Income" and
                        // row 1 "Other than Dividend Income", whatever the table holds.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        // Table row i fills grid row i by position, so table row 0 goes beside the
                        // first label and row 1 beside the second. Only col2 is read, and no rows
                        // are added here.
                        for (int i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();


                        break;
                    }
                // Two-column branch for dtOL_Sale.
                case "OL_Sale":
                    {
                        // With RowCount 2 and four table rows, growth happens at i=1, 2 and 3,
                        // ending with five grid rows.
                        for (int i = 0; i <= dtOL_Sale.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Sale.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Sale.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
                // Three-column branch: col1..col3 of dtOL_RecOth go to grid columns 0..2.
                case "OL_RecOth":
                    {
                        for (int i = 0; i <= dtOL_RecOth.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_RecOth.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_RecOth.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtOL_RecOth.Rows[i]["col3"].ToString();
                        }
                        break;
                    }
                // Two-column branch for dtOL_Payment, the last case, after which control falls to
                // the handler call.
                case "OL_Payment":
                    {
                        for (int i = 0; i <= dtOL_Payment.Rows.Count - 1; i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Payment.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Payment.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

            }

            // Calls the grid's change handler directly, with no sender or event args, so it runs
            // once on the newly loaded cells even though no user edited them. The handler must
            // accept null for both arguments, and this call must stay after the switch so it sees
            // the copied values.
            sprITRDetails_Change(null, null);
        }
    }
}
