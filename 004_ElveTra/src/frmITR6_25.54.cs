/*
 * Refills the form's detail grid, sprITRDetails_Sheet1, from one of many form-level DataTables,
 * chosen by the string held in ITRDetailsTag. ITRDetailsLoad empties the sheet and resets
 * txtITRDetails to zero. It then copies the chosen table's col1..colN values, row by row, into
 * grid columns 0..N-1 as text. Finally it calls sprITRDetails_Change directly. Both the tag and
 * the table it selects must be filled before the call. The sheet holds only one table's rows at a
 * time, because every load starts by removing all rows.
 */
using System.Windows.Forms;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Copies the DataTable that matches ITRDetailsTag into the detail sheet, one grid row per
        /// table row, with table column colK written to grid column K-1. Every table must contain
        /// each colK column its case reads, because the DataRow string indexer throws on an unknown
        /// column name. A DBNull value appears as empty text, since its ToString returns an empty
        /// string. The sheet's column count must already reach the highest index a case writes,
        /// which is column 9 for the two ten-column cases.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Setting the count to zero first removes every existing row and its cell text,
            // including rows beyond the second. Values from a table shown earlier therefore cannot
            // carry over into this load.
            sprITRDetails_Sheet1.RowCount = 0;
            // Two blank rows is the starting size for most cases. Together with the growth check
            // in each loop, this keeps one spare empty row beneath the last filled row. An
            // unmatched tag leaves exactly these two empty rows.
            sprITRDetails_Sheet1.RowCount = 2;
            // Conversions.ToString turns the boxed integer zero into the text "0", so the box
            // starts from zero on every load, whatever tag follows.
            txtITRDetails.Text = Conversions.ToString((object)0);
            // A null tag is coalesced to an empty string and then matches no case, just like any
            // unknown tag. The sheet keeps its two blank rows and the change handler still runs.
            // Tags are compared exactly, including letter case.
            switch (ITRDetailsTag ?? "")
            {
                // Two-column list case; it sets the pattern that most of the cases below repeat
                // with other tables and column counts.
                case "BS_OthReserve":
                    {
                        // loopTo is the last row index. For an empty table it is -1, so the loop
                        // body never runs and the sheet stays at two blank rows.
                        int loopTo = ((dtBS_OthReserve.Rows.Count - 1));
                        // The short counter i serves both as the DataTable row index and as the
                        // sheet row index, so table row i always lands on grid row i.
                        for (short i = 0; i <= loopTo; i = (short)(i + 1))
                        {
                            // A row is added whenever i reaches the last existing row. Trace for
                            // three table rows, starting at RowCount 2: i=0 gives 0>=1, false; i=1
                            // gives 1>=1, RowCount becomes 3; i=2 gives 2>=2, RowCount becomes 4.
                            // With n table rows (n at least 1) the sheet ends at n+1 rows, and the
                            // last row stays blank.
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            // col1 and col2 go to grid columns 0 and 1. Any further columns the
                            // table holds are not read by this case.
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBS_OthReserve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBS_OthReserve.Rows[i]["col2"].ToString();
                        }
                        break;
                    }

                // Four-column case that guarantees a minimum sheet height instead of the usual two
                // rows.
                case "LTCG_Improve":
                    {
                        // Because the sheet starts at four rows, the growth check first fires at
                        // i=3. Two table rows leave the count at 4. Five table rows: i=3 raises it
                        // to 5 and i=4 raises it to 6. The final count is the larger of 4 and n+1.
                        sprITRDetails_Sheet1.RowCount = 4;
                        int loopTo1 = ((dtLTCG_Improve.Rows.Count - 1));
                        for (short i = 0; i <= loopTo1; i = (short)(i + 1))
                        {
                            // This is the same growth rule as the other list cases, measured
                            // against the four-row start set above.
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            // col1..col4 fill grid columns 0..3 on the same grid row.
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                        }
                        break;
                    }

                // Single-row case: the sheet is cut to one row, and no growth loop runs.
                case "LTCG_2a":
                    {
                        // Only the table's first row is ever shown. Any later rows are ignored,
                        // and no spare blank row is kept beneath it.
                        sprITRDetails_Sheet1.RowCount = 1;
                        // The count check avoids reading Rows[0] from an empty table. When the
                        // table is empty, the single sheet row stays blank.
                        if (dtLTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }

                // Same one-row handling as LTCG_2a, reading dtSTCG_2a instead; rows after the
                // first are not shown.
                case "STCG_2a":
                    {
                        sprITRDetails_Sheet1.RowCount = 1;
                        // Guards Rows[0] against an empty table, exactly as in the LTCG_2a case.
                        if (dtSTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtLTCG_9dDed. It uses the two-row start and the rule of one
                // spare row beneath the data.
                case "LTCG_9dDed":
                    {
                        int loopTo2 = ((dtLTCG_9dDed.Rows.Count - 1));
                        for (short i = 0; i <= loopTo2; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_9dDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_9dDed.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Six-column list: col1..col6 go to grid columns 0..5, so the sheet needs at least
                // six columns.
                case "LTCG_DeemedInc":
                    {
                        int loopTo3 = ((dtLTCG_DeemedInc.Rows.Count - 1));
                        for (short i = 0; i <= loopTo3; i = (short)(i + 1))
                        {
                            // Growth check as in the other list cases. For one table row the count
                            // stays at 2, leaving a blank second row.
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_DeemedInc.Rows[i]["col6"].ToString();
                        }

                        break;
                    }

                // Nine-column list: col1..col9 go to grid columns 0..8.
                case "LTCG_Land":
                    {
                        int loopTo4 = ((dtLTCG_Land.Rows.Count - 1));
                        for (short i = 0; i <= loopTo4; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Land.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Land.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Land.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Land.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_Land.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_Land.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtLTCG_Land.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtLTCG_Land.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtLTCG_Land.Rows[i]["col9"].ToString();
                        }

                        break;
                    }

                // Three-column list: col1..col3 go to grid columns 0..2, with the usual spare
                // blank row.
                case "LTCG_LandDed":
                    {
                        int loopTo5 = ((dtLTCG_LandDed.Rows.Count - 1));
                        for (short i = 0; i <= loopTo5; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                // Five-column list: col1..col5 go to grid columns 0..4.
                case "STCG_DeemedCG":
                    {
                        int loopTo6 = ((dtSTCG_DeemedCG.Rows.Count - 1));
                        for (short i = 0; i <= loopTo6; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtSTCG_6FDed.
                case "STCG_6FDed":
                    {
                        int loopTo7 = ((dtSTCG_6FDed.Rows.Count - 1));
                        for (short i = 0; i <= loopTo7; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Three-column list. It has the same layout as LTCG_LandDed but reads
                // dtSTCG_LandDed.
                case "STCG_LandDed":
                    {
                        int loopTo8 = ((dtSTCG_LandDed.Rows.Count - 1));
                        for (short i = 0; i <= loopTo8; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                // Nine-column list. It has the same layout as LTCG_Land but reads dtSTCG_Land, so
                // the two cases are kept in step only by hand.
                case "STCG_Land":
                    {
                        int loopTo9 = ((dtSTCG_Land.Rows.Count - 1));
                        for (short i = 0; i <= loopTo9; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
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

                // The PL_ and PLIAS_ cases from here on come in pairs. Each pair copies in the
                // same way, and the two cases differ only in the DataTable they read. Changing one
                // case's columns does not change its partner.
                case "PL_TR_OOR":
                    {
                        int loopTo10 = ((dtPL_TR_OOR.Rows.Count - 1));
                        for (short i = 0; i <= loopTo10; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Partner of PL_TR_OOR: the same two-column copy, reading dtPLIAS_TR_OOR.
                case "PLIAS_TR_OOR":
                    {
                        int loopTo11 = ((dtPLIAS_TR_OOR.Rows.Count - 1));
                        for (short i = 0; i <= loopTo11; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_OOR.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_OOR.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPL_TR_ODE.
                case "PL_TR_ODE":
                    {
                        int loopTo12 = ((dtPL_TR_ODE.Rows.Count - 1));
                        for (short i = 0; i <= loopTo12; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Partner of PL_TR_ODE, reading dtPLIAS_TR_ODE.
                case "PLIAS_TR_ODE":
                    {
                        int loopTo13 = ((dtPLIAS_TR_ODE.Rows.Count - 1));
                        for (short i = 0; i <= loopTo13; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_ODE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_ODE.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPL_AOI.
                case "PL_AOI":
                    {
                        int loopTo14 = ((dtPL_AOI.Rows.Count - 1));
                        for (short i = 0; i <= loopTo14; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Partner of PL_AOI, reading dtPLIAS_AOI.
                case "PLIAS_AOI":
                    {
                        int loopTo15 = ((dtPLIAS_AOI.Rows.Count - 1));
                        for (short i = 0; i <= loopTo15; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_AOI.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_AOI.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPL_OthEx.
                case "PL_OthEx":
                    {
                        int loopTo16 = ((dtPL_OthEx.Rows.Count - 1));
                        for (short i = 0; i <= loopTo16; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Partner of PL_OthEx, reading dtPLIAS_OthEx.
                case "PLIAS_OthEx":
                    {
                        int loopTo17 = ((dtPLIAS_OthEx.Rows.Count - 1));
                        for (short i = 0; i <= loopTo17; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_OthEx.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_OthEx.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPL_BadD.
                case "PL_BadD":
                    {
                        int loopTo18 = ((dtPL_BadD.Rows.Count - 1));
                        for (short i = 0; i <= loopTo18; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Partner of PL_BadD, reading dtPLIAS_BadD.
                case "PLIAS_BadD":
                    {
                        int loopTo19 = ((dtPLIAS_BadD.Rows.Count - 1));
                        for (short i = 0; i <= loopTo19; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_BadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_BadD.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPLIAS_ItemsRecls. No PL_ case in this switch pairs with
                // it.
                case "PLIAS_ItemsRecls":
                    {
                        int loopTo20 = ((dtPLIAS_ItemsRecls.Rows.Count - 1));
                        for (short i = 0; i <= loopTo20; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsRecls.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsRecls.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtPLIAS_ItemsNotRecls. Like the previous case, it has no
                // PL_ partner here.
                case "PLIAS_ItemsNotRecls":
                    {
                        int loopTo21 = ((dtPLIAS_ItemsNotRecls.Rows.Count - 1));
                        for (short i = 0; i <= loopTo21; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Ten-column list, the widest in this method: col1..col10 go to grid columns 0..9,
                // so the sheet must have at least ten columns.
                case "PL_OthBadD":
                    {
                        int loopTo22 = ((dtPL_OthBadD.Rows.Count - 1));
                        for (short i = 0; i <= loopTo22; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 6].Text = dtPL_OthBadD.Rows[i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                            // col10 is written to index 9, the highest column index any case uses.
                            sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                        }

                        break;
                    }

                // Same ten-column layout as PL_OthBadD, reading dtPLIAS_OthBadD.
                case "PLIAS_OthBadD":
                    {
                        int loopTo23 = ((dtPLIAS_OthBadD.Rows.Count - 1));
                        for (short i = 0; i <= loopTo23; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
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

                // Five-column list: col1..col5 go to grid columns 0..4.
                case "PL_44AE":
                    {
                        int loopTo24 = ((dtPL_44AE.Rows.Count - 1));
                        for (short i = 0; i <= loopTo24; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
                        }

                        break;
                    }

                // Partner of PL_44AE, with the same five columns, reading dtPLIAS_44AE.
                case "PLIAS_44AE":
                    {
                        int loopTo25 = ((dtPLIAS_44AE.Rows.Count - 1));
                        for (short i = 0; i <= loopTo25; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_44AE.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_44AE.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtPLIAS_44AE.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtPLIAS_44AE.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtPLIAS_44AE.Rows[i]["col5"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtBP_Exempt.
                case "BP_Exempt":
                    {
                        int loopTo26 = ((dtBP_Exempt.Rows.Count - 1));
                        for (short i = 0; i <= loopTo26; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Fixed-layout case: the row labels are set in code, and only the amounts come
                // from the table.
                case "BP_IncCredited":
                    {
                        // The two rows are re-set here, even though the sheet already has two
                        // rows, so the labelled layout does not depend on the earlier setup lines.
                        sprITRDetails_Sheet1.RowCount = 2;
                        // Column 0 takes fixed labels instead of the table's col1, which this case
                        // never reads.
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        int loopTo27 = ((dtBP_IncCredited.Rows.Count - 1));
                        // Table row i fills column 1 of grid row i, with no growth check. The
                        // first table row sits beside the dividend label and the second beside the
                        // other label. The table is therefore expected to hold no more than the
                        // two rows the sheet has.
                        for (short i = 0; i <= loopTo27; i = (short)(i + 1))
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                        break;
                    }

                // Two-column list from dtOL_Sale.
                case "OL_Sale":
                    {
                        int loopTo28 = ((dtOL_Sale.Rows.Count - 1));
                        for (short i = 0; i <= loopTo28; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Sale.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Sale.Rows[i]["col2"].ToString();
                        }

                        break;
                    }

                // Three-column list: col1..col3 go to grid columns 0..2.
                case "OL_RecOth":
                    {
                        int loopTo29 = ((dtOL_RecOth.Rows.Count - 1));
                        for (short i = 0; i <= loopTo29; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_RecOth.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_RecOth.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtOL_RecOth.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                // Two-column list from dtOL_Payment, the last case. Every tag not listed in this
                // switch skips all copying.
                case "OL_Payment":
                    {
                        int loopTo30 = ((dtOL_Payment.Rows.Count - 1));
                        for (short i = 0; i <= loopTo30; i = (short)(i + 1))
                        {
                            if (i >= ((sprITRDetails_Sheet1.RowCount - 1)))
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Payment.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Payment.Rows[i]["col2"].ToString();
                        }

                        break;
                    }
            }

            // Runs the sheet's change handler once, after every cell has been written, instead of
            // relying on the grid to raise it. The handler receives null for both the sender and
            // the event arguments, and it runs even when no case matched.
            sprITRDetails_Change(null, null);
        }
    }
}
