/*
 * Loads the detail grid sprITRDetails from one in-memory DataTable, chosen by the string in
 * ITRDetailsTag. ITRDetailsLoad first resets the grid and the txtITRDetails box. It then copies
 * the chosen table's columns col1, col2 and onward into grid columns 0, 1 and onward as text,
 * growing the sheet so that one empty row stays below the data. The two 2a tags show only the
 * first table row, and BP_IncCredited fills fixed row labels with amounts beside them. Callers
 * must set ITRDetailsTag and fill the matching dt table before calling, and the method ends by
 * calling the grid's change handler directly.
 */
using System.Data;
using System.Runtime;
using System.Runtime.CompilerServices;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElveTra;
using ElveTra.My;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Runs no query of its own: every value comes from form-level DataTables already in
        /// memory, read by row index and by the column names col1 to col10. Each table must
        /// therefore contain every column its case reads, or the DataRow indexer throws. Each cell
        /// gets the value's ToString text, so a DBNull value shows as an empty string.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Dropping to zero before setting two removes the rows left by the previously shown
            // tag, so no old text survives in the two rows that follow. Two rows is also what a
            // tag with an empty table, or a tag that matches no case, ends up showing.
            sprITRDetails_Sheet1.RowCount = 0;
            sprITRDetails_Sheet1.RowCount = 2;
            // Reset before any rows are loaded; Conversions.ToString(0) gives the text 0.
            txtITRDetails.Text = Conversions.ToString(0);
            // Arithmetic inside this block does not trap overflow by default. Every count and
            // counter expression below is wrapped in checked, so those casts still throw
            // OverflowException when a table's last row index does not fit in a short.
            unchecked
            {
                // Matching uses ordinal, case-sensitive string equality on the exact tag text. A
                // null tag, or a tag matching no case, skips all loading and leaves the two blank
                // rows set above, and control still reaches the change call at the end.
                switch (ITRDetailsTag)
                {
                    case "LTCG_Improve":
                    {
                        // Four rows are preset here instead of two, so growth starts later: with
                        // RowCount 4, the sheet only grows once lr reaches 3. A 2-row table leaves
                        // it at 4 rows. A 5-row table grows it to 5 at lr 3 and to 6 at lr 4, one
                        // spare row after the data.
                        sprITRDetails_Sheet1.RowCount = 4;
                        // The bound is the last row index, so an empty table gives -1 and the loop
                        // body never runs, leaving the preset rows blank.
                        short loopto = checked((short)(dtLTCG_Improve.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto; lr = checked((short)(lr + 1)))
                        {
                            // Keeps one spare row below the data: a row is added whenever the row
                            // about to be written is at or past the sheet's last row. Starting
                            // from 2 rows with three data rows, lr 0 adds nothing, lr 1 grows the
                            // sheet to 3 and lr 2 grows it to 4.
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                // SheetView is a reference type, so srtemp is the same sheet
                                // object, and raising its RowCount grows the grid itself.
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            // Column names are one-based while grid columns are zero-based: colN
                            // goes to grid column N-1, here col1 to col4 into columns 0 to 3.
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtLTCG_Improve.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtLTCG_Improve.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtLTCG_Improve.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtLTCG_Improve.Rows[lr]["col4"].ToString();
                        }
                        break;
                    }
                    // Two columns, col1 and col2, go into grid columns 0 and 1. Starting from the
                    // two preset rows, any table of n rows, with n at least one, ends with n+1
                    // grid rows; for n of 1, lr 0 never triggers growth and the two rows stay.
                    case "LTCG_9dDed":
                    {
                        short loopto1 = checked((short)(dtLTCG_9dDed.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto1; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtLTCG_9dDed.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtLTCG_9dDed.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    case "LTCG_2a":
                    {
                        // Only one row is kept and no loop runs: just the first table row is
                        // shown, and any further rows in dtLTCG_2a are not displayed.
                        sprITRDetails_Sheet1.RowCount = 1;
                        // The guard avoids reading Rows[0] of an empty table, which would throw;
                        // with no rows, the single grid row stays blank.
                        if (dtLTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                    // Six columns, col1 to col6, go into grid columns 0 to 5, with the same
                    // one-spare-row growth as the cases above.
                    case "LTCG_DeemedInc":
                    {
                        short loopto2 = checked((short)(dtLTCG_DeemedInc.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto2; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtLTCG_DeemedInc.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtLTCG_DeemedInc.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtLTCG_DeemedInc.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtLTCG_DeemedInc.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtLTCG_DeemedInc.Rows[lr]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 5].Text = dtLTCG_DeemedInc.Rows[lr]["col6"].ToString();
                        }
                        break;
                    }
                    // Nine columns, col1 to col9, are copied to grid columns 0 to 8; the sheet
                    // must already define at least nine columns for these cells.
                    case "LTCG_Land":
                    {
                        short loopto3 = checked((short)(dtLTCG_Land.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto3; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtLTCG_Land.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtLTCG_Land.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtLTCG_Land.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtLTCG_Land.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtLTCG_Land.Rows[lr]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 5].Text = dtLTCG_Land.Rows[lr]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 6].Text = dtLTCG_Land.Rows[lr]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 7].Text = dtLTCG_Land.Rows[lr]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 8].Text = dtLTCG_Land.Rows[lr]["col9"].ToString();
                        }
                        break;
                    }
                    // Three columns, col1 to col3, go into grid columns 0 to 2, starting from the
                    // two preset rows.
                    case "LTCG_LandDed":
                    {
                        short loopto4 = checked((short)(dtLTCG_LandDed.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto4; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtLTCG_LandDed.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtLTCG_LandDed.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtLTCG_LandDed.Rows[lr]["col3"].ToString();
                        }
                        break;
                    }
                    // Five columns, col1 to col5, go into grid columns 0 to 4.
                    case "STCG_DeemedCG":
                    {
                        short loopto5 = checked((short)(dtSTCG_DeemedCG.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto5; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtSTCG_DeemedCG.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtSTCG_DeemedCG.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtSTCG_DeemedCG.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtSTCG_DeemedCG.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtSTCG_DeemedCG.Rows[lr]["col5"].ToString();
                        }
                        break;
                    }
                    // Same single-row handling as LTCG_2a, reading dtSTCG_2a: RowCount is forced
                    // to 1 and only the first data row is copied.
                    case "STCG_2a":
                    {
                        sprITRDetails_Sheet1.RowCount = 1;
                        // As in LTCG_2a, an empty table skips the copy and leaves the one row
                        // blank instead of throwing on Rows[0].
                        if (dtSTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                    // Two columns, col1 and col2, into grid columns 0 and 1.
                    case "STCG_6FDed":
                    {
                        short loopto6 = checked((short)(dtSTCG_6FDed.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto6; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtSTCG_6FDed.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtSTCG_6FDed.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Same three-column shape as LTCG_LandDed, but reading dtSTCG_LandDed.
                    case "STCG_LandDed":
                    {
                        short loopto7 = checked((short)(dtSTCG_LandDed.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto7; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtSTCG_LandDed.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtSTCG_LandDed.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtSTCG_LandDed.Rows[lr]["col3"].ToString();
                        }
                        break;
                    }
                    // Same nine-column shape as LTCG_Land, but reading dtSTCG_Land.
                    case "STCG_Land":
                    {
                        short loopto8 = checked((short)(dtSTCG_Land.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto8; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtSTCG_Land.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtSTCG_Land.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtSTCG_Land.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtSTCG_Land.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtSTCG_Land.Rows[lr]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 5].Text = dtSTCG_Land.Rows[lr]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 6].Text = dtSTCG_Land.Rows[lr]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 7].Text = dtSTCG_Land.Rows[lr]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 8].Text = dtSTCG_Land.Rows[lr]["col9"].ToString();
                        }
                        break;
                    }
                    // Two columns, col1 and col2; the four PL cases that follow use this same
                    // two-column layout, each reading its own table.
                    case "PL_TR_OOR":
                    {
                        short loopto9 = checked((short)(dtPL_TR_OOR.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto9; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_TR_OOR.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_TR_OOR.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Two columns from dtPL_TR_ODE.
                    case "PL_TR_ODE":
                    {
                        short loopto10 = checked((short)(dtPL_TR_ODE.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto10; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_TR_ODE.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_TR_ODE.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Two columns from dtPL_AOI.
                    case "PL_AOI":
                    {
                        short loopto11 = checked((short)(dtPL_AOI.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto11; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_AOI.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_AOI.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Two columns from dtPL_OthEx.
                    case "PL_OthEx":
                    {
                        short loopto12 = checked((short)(dtPL_OthEx.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto12; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_OthEx.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_OthEx.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Two columns from dtPL_BadD.
                    case "PL_BadD":
                    {
                        short loopto13 = checked((short)(dtPL_BadD.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto13; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_BadD.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_BadD.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    // Widest layout in the method: ten columns, col1 to col10, into grid columns 0
                    // to 9.
                    case "PL_OthBadD":
                    {
                        short loopto14 = checked((short)(dtPL_OthBadD.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto14; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_OthBadD.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_OthBadD.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtPL_OthBadD.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtPL_OthBadD.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtPL_OthBadD.Rows[lr]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 5].Text = dtPL_OthBadD.Rows[lr]["col6"].ToString();
                            // Unlike every other cell, col7 is not shown as stored: its text
                            // passes through TPITRMod1.DecodeState, and the returned string goes
                            // into column 6.
                            sprITRDetails_Sheet1.Cells[lr, 6].Text = TPITRMod1.DecodeState(dtPL_OthBadD.Rows[lr]["col7"].ToString());
                            sprITRDetails_Sheet1.Cells[lr, 7].Text = dtPL_OthBadD.Rows[lr]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 8].Text = dtPL_OthBadD.Rows[lr]["col9"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 9].Text = dtPL_OthBadD.Rows[lr]["col10"].ToString();
                        }
                        break;
                    }
                    // Five columns, col1 to col5, into grid columns 0 to 4.
                    case "PL_44AE":
                    {
                        short loopto15 = checked((short)(dtPL_44AE.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto15; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtPL_44AE.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtPL_44AE.Rows[lr]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 2].Text = dtPL_44AE.Rows[lr]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 3].Text = dtPL_44AE.Rows[lr]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 4].Text = dtPL_44AE.Rows[lr]["col5"].ToString();
                        }
                        break;
                    }
                    // Two columns, col1 and col2, into grid columns 0 and 1.
                    case "BP_Exempt":
                    {
                        short loopto16 = checked((short)(dtBP_Exempt.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto16; lr = checked((short)(lr + 1)))
                        {
                            if (lr >= checked((int)sprITRDetails_Sheet1.RowCount - 1))
                            {
                                SheetView srtemp = sprITRDetails_Sheet1;
                                srtemp.RowCount = checked(srtemp.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[lr, 0].Text = dtBP_Exempt.Rows[lr]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtBP_Exempt.Rows[lr]["col2"].ToString();
                        }
                        break;
                    }
                    case "BP_IncCredited":
                    {
                        // Two fixed rows with their labels in column 0; the table supplies only
                        // the amounts, taken from col2 into column 1, and col1 is never read.
                        sprITRDetails_Sheet1.RowCount = 2;
                        sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        // Rows are matched by position: table row 0 fills the Dividend Income row
                        // and table row 1 fills the other row. Unlike the other loops, this one
                        // adds no rows, so the table is expected to hold at most two. An empty
                        // table leaves both amounts blank.
                        short loopto17 = checked((short)(dtBP_IncCredited.Rows.Count - 1));
                        for (short lr = 0; lr <= loopto17; lr = checked((short)(lr + 1)))
                            sprITRDetails_Sheet1.Cells[lr, 1].Text = dtBP_IncCredited.Rows[lr]["col2"].ToString();
                        break;
                    }
                }

                // Called directly with null sender and event arguments once loading is done, so
                // the handler runs over the filled grid and must not depend on its parameters. It
                // also runs for empty tables and unmatched tags, when the grid holds only blank
                // rows.
                sprITRDetails_Change(null, null);
            }
        }
    }
}
