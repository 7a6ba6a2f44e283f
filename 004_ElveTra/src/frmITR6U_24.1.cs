/*
 * Fills the details grid sprITRDetails_Sheet1 from one of many in-memory DataTables, chosen by the
 * string held in ITRDetailsTag. ITRDetailsLoad empties the grid and resets txtITRDetails to 0. It
 * then copies the chosen table's col1..colN values as text into grid columns 0..N-1, one table row
 * per grid row. Most branches grow the grid as they go so that one blank row follows the data,
 * while a few force a fixed row count instead. The method ends by calling sprITRDetails_Change
 * directly, so ITRDetailsTag and the matching table must already be set when it is called.
 */
using System;
using System.Windows.Forms;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using ElvaTec;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Microsoft.Office.Interop.Word;
using System.Xml.Serialization;
using Syncfusion.DocIO;

using Application = System.Windows.Forms.Application;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;


using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Converters;
using System.IO.Compression;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds the grid for the current ITRDetailsTag. The tables and the tag are fields of
        /// the form shared with its other members, and only the one table whose case matches is
        /// read. Every branch maps table column "colK" to grid column K-1. DataRow values go
        /// through ToString, so a DBNull field shows as an empty cell rather than failing.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Dropping to zero rows before setting two means no cell text from a previously shown
            // table survives into the rows that are added back.
            sprITRDetails_Sheet1.RowCount = 0;
            // Two rows is the starting size that the row-growth test in most branches counts from.
            // It is also what the grid keeps when the tag matches no case or the chosen table is
            // empty.
            sprITRDetails_Sheet1.RowCount = 2;
            // The total box starts at 0 on every load. The change handler called at the end works
            // from the freshly filled grid.
            txtITRDetails.Text = Convert.ToString(0);
            // The tag must match a case label exactly, since string switches are case-sensitive.
            // Any other value falls through every case and leaves two empty rows.
            switch (ITRDetailsTag)
            {
                // Two-column table: col1 goes into grid column 0 and col2 into grid column 1.
                case "BS_OthReserve":
                    // A row is added whenever i reaches the last grid row, which keeps one spare
                    // row after the data. With 3 table rows: i=0 needs no growth, i=1 makes 3
                    // rows, i=2 makes 4 rows, so rows 0 to 2 hold data and row 3 stays blank. With
                    // n≥1 rows the grid ends at n+1 rows.
                    for (int i = 0; i <= dtBS_OthReserve.Rows.Count - 1; i++)
                    {
                        // The test runs before the cells are written, so row i always exists when
                        // it is filled.
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtBS_OthReserve.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtBS_OthReserve.Rows[i]["col2"].ToString();
                    }
                    break;
                // Four columns are copied, col1 to col4.
                case "LTCG_Improve":
                    // This branch starts from four rows instead of two, so at least four rows are
                    // shown. With 2 table rows nothing is added and rows 2 and 3 stay blank. With
                    // 5 table rows the grid grows at i=3 and i=4 and ends at 6 rows.
                    sprITRDetails_Sheet1.RowCount = 4;
                    for (int i = 0; i <= dtLTCG_Improve.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                    }
                    break;
                // Single-row case: the grid is cut to one row, and only the first table row is
                // shown.
                case "LTCG_2a":
                    // Because the count is fixed at 1 and never grown, any rows after the first in
                    // dtLTCG_2a are not displayed.
                    sprITRDetails_Sheet1.RowCount = 1;
                    // With an empty table the one grid row stays blank instead of indexing a row
                    // that does not exist.
                    if (dtLTCG_2a.Rows.Count > 0)
                    {
                        sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                    }
                    break;
                // Same one-row handling as the LTCG_2a branch, reading dtSTCG_2a.
                case "STCG_2a":
                    sprITRDetails_Sheet1.RowCount = 1;
                    if (dtSTCG_2a.Rows.Count > 0)
                    {
                        sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                    }
                    break;
                // Two columns, using the spare-row growth described for the first branch.
                case "LTCG_9dDed":
                    for (int i = 0; i <= dtLTCG_9dDed.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_9dDed.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_9dDed.Rows[i]["col2"].ToString();
                    }
                    break;
                // Five columns, col1 to col5, into grid columns 0 to 4.
                case "LTCG_DeemedInc":
                    for (int i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                    }
                    break;
                // Nine columns, col1 to col9, into grid columns 0 to 8. The grid needs at least
                // nine columns for these writes.
                case "LTCG_Land":
                    for (int i = 0; i <= dtLTCG_Land.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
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
                // Three columns, col1 to col3.
                case "LTCG_LandDed":
                    for (int i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                    }
                    break;
                // Five columns, col1 to col5.
                case "STCG_DeemedCG":
                    for (int i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "STCG_6FDed":
                    for (int i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                    }
                    break;
                // Three columns, with the same layout as the LTCG_LandDed branch.
                case "STCG_LandDed":
                    for (int i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                    }
                    break;
                // Nine columns, with the same layout as the LTCG_Land branch.
                case "STCG_Land":
                    for (int i = 0; i <= dtSTCG_Land.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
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
                // From here the PL_ and PLIAS_ tags come in pairs that read different tables but
                // fill the grid the same way. Each pair shares one column count, so a layout
                // change to one member usually has to be mirrored in the other.
                case "PL_TR_OOR":
                    for (int i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_OOR.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_OOR.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, matching PL_TR_OOR.
                case "PLIAS_TR_OOR":
                    for (int i = 0; i <= dtPLIAS_TR_OOR.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_OOR.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_OOR.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "PL_TR_ODE":
                    for (int i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_TR_ODE.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_TR_ODE.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, matching PL_TR_ODE.
                case "PLIAS_TR_ODE":
                    for (int i = 0; i <= dtPLIAS_TR_ODE.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_TR_ODE.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_TR_ODE.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "PL_AOI":
                    for (int i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_AOI.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_AOI.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, matching PL_AOI.
                case "PLIAS_AOI":
                    for (int i = 0; i <= dtPLIAS_AOI.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_AOI.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_AOI.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "PL_OthEx":
                    for (int i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthEx.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthEx.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, matching PL_OthEx.
                case "PLIAS_OthEx":
                    for (int i = 0; i <= dtPLIAS_OthEx.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_OthEx.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_OthEx.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "PL_BadD":
                    for (int i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_BadD.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_BadD.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, matching PL_BadD.
                case "PLIAS_BadD":
                    for (int i = 0; i <= dtPLIAS_BadD.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_BadD.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_BadD.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2. This tag and PLIAS_ItemsNotRecls have no PL_
                // counterpart in this switch.
                case "PLIAS_ItemsRecls":
                    for (int i = 0; i <= dtPLIAS_ItemsRecls.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsRecls.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsRecls.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "PLIAS_ItemsNotRecls":
                    for (int i = 0; i <= dtPLIAS_ItemsNotRecls.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_ItemsNotRecls.Rows[i]["col2"].ToString();
                    }
                    break;
                // The widest layout in this method: ten columns, col1 to col10, into grid columns
                // 0 to 9. The grid must have at least ten columns for this tag.
                case "PL_OthBadD":
                    for (int i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_OthBadD.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_OthBadD.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_OthBadD.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_OthBadD.Rows[i]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_OthBadD.Rows[i]["col5"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 5].Text = dtPL_OthBadD.Rows[i]["col6"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 6].Text = dtPL_OthBadD.Rows[i]["col7"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 7].Text = dtPL_OthBadD.Rows[i]["col8"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 8].Text = dtPL_OthBadD.Rows[i]["col9"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 9].Text = dtPL_OthBadD.Rows[i]["col10"].ToString();
                    }
                    break;
                // Ten columns, matching PL_OthBadD.
                case "PLIAS_OthBadD":
                    for (int i = 0; i <= dtPLIAS_OthBadD.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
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
                // Five columns, col1 to col5.
                case "PL_44AE":
                    for (int i = 0; i <= dtPL_44AE.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPL_44AE.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPL_44AE.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtPL_44AE.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtPL_44AE.Rows[i]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 4].Text = dtPL_44AE.Rows[i]["col5"].ToString();
                    }
                    break;
                // Five columns, matching PL_44AE.
                case "PLIAS_44AE":
                    for (int i = 0; i <= dtPLIAS_44AE.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtPLIAS_44AE.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtPLIAS_44AE.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtPLIAS_44AE.Rows[i]["col3"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 3].Text = dtPLIAS_44AE.Rows[i]["col4"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 4].Text = dtPLIAS_44AE.Rows[i]["col5"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "BP_Exempt":
                    for (int i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                    }
                    break;
                // Fixed two-row layout. Column 0 holds labels written here, and column 1 takes the
                // values from the table.
                case "BP_IncCredited":
                    // The count is set to 2 and never grown, unlike the other multi-row branches,
                    // so no spare row is added after the labels.
                    sprITRDetails_Sheet1.RowCount = 2;
                    // These labels are written by the code and do not come from the table. col1 of
                    // dtBP_IncCredited is not read in this branch.
                    sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                    sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                    // Rows are matched by position: table row 0 fills the Dividend Income row and
                    // table row 1 fills the other row. The loop has no row-growth test, so it
                    // relies on the table having at most two rows.
                    for (int i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
                    {
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "OL_Sale":
                    for (int i = 0; i <= dtOL_Sale.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Sale.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Sale.Rows[i]["col2"].ToString();
                    }
                    break;
                // Three columns, col1 to col3.
                case "OL_RecOth":
                    for (int i = 0; i <= dtOL_RecOth.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_RecOth.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_RecOth.Rows[i]["col2"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 2].Text = dtOL_RecOth.Rows[i]["col3"].ToString();
                    }
                    break;
                // Two columns, col1 and col2.
                case "OL_Payment":
                    for (int i = 0; i <= dtOL_Payment.Rows.Count - 1; i++)
                    {
                        if (i >= sprITRDetails_Sheet1.RowCount - 1)
                            sprITRDetails_Sheet1.RowCount++;
                        sprITRDetails_Sheet1.Cells[i, 0].Text = dtOL_Payment.Rows[i]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[i, 1].Text = dtOL_Payment.Rows[i]["col2"].ToString();
                    }
                    break;
            }
            // The grid's change handler is called directly with null sender and event arguments,
            // so whatever it works out from the grid reflects the rows just loaded. Any code it
            // runs must accept null arguments. It also runs when the tag matched no case.
            sprITRDetails_Change(null, null);
        }
    }
}
