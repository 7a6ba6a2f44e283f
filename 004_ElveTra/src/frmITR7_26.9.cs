/*
 * Copies the rows of one of several in-memory DataTables into a two-dimensional grid sheet. The
 * string held in ITRDetailsTag chooses the table. Each table keeps its values in columns named
 * col1, col2 and so on, and ITRDetailsLoad writes colN of row i into cell (i, N-1) as text. Before
 * copying, the sheet is normally cut back to two blank rows and a text box is set to "0"; after
 * copying, the sheet's change handler is called directly. A caller must set ITRDetailsTag and fill
 * the matching table before calling ITRDetailsLoad, because the method takes no arguments and
 * reads its choice from that field.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Selects which table ITRDetailsLoad shows. A null value is treated as the empty string. A
        /// value that matches no case still gets the reset to two blank rows and the "0" text box,
        /// but copies nothing.
        /// </summary>
        private string ITRDetailsTag = "";

        /// <summary>
        /// Backing tables for the detail grid, one per tag value handled in ITRDetailsLoad. They
        /// start with no columns and no rows. Whatever fills them must add columns named col1 up to
        /// the count the matching case reads, or the lookup of a missing column name throws. An
        /// empty table makes its case copy nothing.
        /// </summary>
        private DataTable dtER_Expenses = new DataTable();
        /// <summary>
        /// Read with three columns, col1 to col3, unlike most tables here, which are read with two.
        /// </summary>
        private DataTable dtER_OthInc = new DataTable();
        private DataTable dtEC_CapitalExp = new DataTable();
        private DataTable dtEC_OthInc = new DataTable();
        private DataTable dtAI_OthInc = new DataTable();
        /// <summary>
        /// Shown through the same two-column loop as the income and expense tables.
        /// </summary>
        private DataTable dtBS_OthRes = new DataTable();
        /// <summary>
        /// Read with three columns, col1 to col3.
        /// </summary>
        private DataTable dtSTCG_LandDed = new DataTable();
        /// <summary>
        /// Read with nine columns, col1 to col9, the widest layout in this file along with
        /// dtLTCG_Land.
        /// </summary>
        private DataTable dtSTCG_Land = new DataTable();
        /// <summary>
        /// Only its first row is ever shown; the sheet is cut to one row for it.
        /// </summary>
        private DataTable dtSTCG_2a = new DataTable();
        /// <summary>
        /// Like dtSTCG_2a, only its first row reaches the sheet.
        /// </summary>
        private DataTable dtLTCG_2a = new DataTable();
        private DataTable dtLTCG_10dDed = new DataTable();
        private DataTable dtLTCG_2dDed = new DataTable();
        /// <summary>
        /// Read with six columns, col1 to col6.
        /// </summary>
        private DataTable dtLTCG_DeemedInc = new DataTable();
        /// <summary>
        /// Read with four columns; its case starts the sheet at four rows rather than two.
        /// </summary>
        private DataTable dtLTCG_Improve = new DataTable();
        private DataTable dtLTCG_Land = new DataTable();
        /// <summary>
        /// Read with three columns, col1 to col3.
        /// </summary>
        private DataTable dtLTCG_LandDed = new DataTable();
        private DataTable dtSTCG_6FDed = new DataTable();
        /// <summary>
        /// Read with five columns, col1 to col5.
        /// </summary>
        private DataTable dtSTCG_DeemedCG = new DataTable();
        /// <summary>
        /// This table and dtBP_Expendebited are shown without the sheet being reset first.
        /// </summary>
        private DataTable dtBP_IncCredited = new DataTable();
        private DataTable dtBP_Exempt = new DataTable();
        private DataTable dtBP_Expendebited = new DataTable();
    
        /// <summary>
        /// Fills the grid sheet from the table chosen by ITRDetailsTag. In each looping case the
        /// sheet grows by one row whenever the row about to be written is its last one, so a spare
        /// blank row stays below the data. For example, starting from two rows with three source
        /// rows: i = 0 adds nothing, i = 1 meets 1 &gt;= 1 and grows the sheet to 3, and i = 2
        /// meets 2 &gt;= 2 and grows it to 4. An empty table leaves the two starting rows blank.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // For every tag except BP_IncCredited and BP_Expendebited, the sheet is cut to zero
            // rows and then set back to two, so no cell text from an earlier table remains. The
            // two BP tags skip this: they keep the current row count, and rows below the ones they
            // copy keep their earlier text. The non-short-circuit & evaluates both comparisons,
            // and a null tag compares as the empty string on each side.
            if ((ITRDetailsTag ?? "") != "BP_IncCredited" & (ITRDetailsTag ?? "") != "BP_Expendebited")
            {
                sprITRDetails_Sheet1.RowCount = 0;
                sprITRDetails_Sheet1.RowCount = 2;
            }
            // Conversion.Val("0") yields the double 0, so the text box always holds "0" at this
            // point, before the change handler runs at the end.
            txtITRDetails.Text = Conversion.Val("0").ToString();
            // The null-coalescing makes a null tag match no case, just as an unknown tag would.
            switch (ITRDetailsTag ?? "")
            {
                case "BS_OthRes":
                    {
                        // Two columns, col1 into cell column 0 and col2 into column 1. This loop
                        // sets the pattern that every looping case below repeats.
                        int loopTo = dtBS_OthRes.Rows.Count - 1;
                        for (int i = 0; i <= loopTo; i++)
                        {
                            // Grows the sheet only when i reaches the last existing row (RowCount
                            // - 1). This keeps index i in range and leaves one blank row after the
                            // last write. The ToInteger call returns the same integer it is given.
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            // Each field becomes text through ToString. A DBNull field gives an
                            // empty string rather than throwing.
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBS_OthRes.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBS_OthRes.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // The sheet was not reset for this tag, so the growth test compares against
                // whatever row count it already had.
                case "BP_IncCredited":
                    {
                        int loopTo1 = dtBP_IncCredited.Rows.Count - 1;
                        for (int i = 0; i <= loopTo1; i++)
                        {
                            // Example: with five existing rows and two source rows, i = 0 and i =
                            // 1 never reach 4, so no row is added, and rows 2 to 4 are left as
                            // they were.
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_IncCredited.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_IncCredited.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                case "BP_Exempt":
                    {
                        int loopTo2 = dtBP_Exempt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo2; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Exempt.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Exempt.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Like BP_IncCredited, this case runs on the sheet without the reset and
                // overwrites only the first Rows.Count rows.
                case "BP_Expendebited":
                    {
                        int loopTo3 = dtBP_Expendebited.Rows.Count - 1;
                        for (int i = 0; i <= loopTo3; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtBP_Expendebited.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtBP_Expendebited.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy on the freshly reset two-row sheet.
                case "ER_Expenses":
                    {
                        int loopTo4 = dtER_Expenses.Rows.Count - 1;
                        for (int i = 0; i <= loopTo4; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtER_Expenses.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtER_Expenses.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Three columns, col1 to col3, into cell columns 0 to 2. The grid must have at
                // least three columns for these writes.
                case "ER_OthInc":
                    {
                        int loopTo5 = dtER_OthInc.Rows.Count - 1;
                        for (int i = 0; i <= loopTo5; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtER_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtER_OthInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtER_OthInc.Rows[i]["col3"].ToString();
                        }
                        break;
                    }
                // Two-column copy with the standard growth rule, so n rows end as n + 1 sheet rows
                // when n is at least one.
                case "EC_CapitalExp":
                    {
                        int loopTo6 = dtEC_CapitalExp.Rows.Count - 1;
                        for (int i = 0; i <= loopTo6; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtEC_CapitalExp.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtEC_CapitalExp.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy, identical in shape to EC_CapitalExp.
                case "EC_OthInc":
                    {
                        int loopTo7 = dtEC_OthInc.Rows.Count - 1;
                        for (int i = 0; i <= loopTo7; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtEC_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtEC_OthInc.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy. Zero source rows leave the two reset rows blank.
                case "AI_OthInc":
                    {
                        int loopTo8 = dtAI_OthInc.Rows.Count - 1;
                        for (int i = 0; i <= loopTo8; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtAI_OthInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtAI_OthInc.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Five columns, col1 to col5, into cell columns 0 to 4.
                case "STCG_DeemedCG":
                    {
                        int loopTo9 = dtSTCG_DeemedCG.Rows.Count - 1;
                        for (int i = 0; i <= loopTo9; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_DeemedCG.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtSTCG_DeemedCG.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtSTCG_DeemedCG.Rows[i]["col5"].ToString();
                        }
                        break;
                    }
                // Two-column copy with the standard growth rule.
                case "STCG_6FDed":
                    {
                        int loopTo10 = dtSTCG_6FDed.Rows.Count - 1;
                        for (int i = 0; i <= loopTo10; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_6FDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_6FDed.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // The sheet is set to a single row, replacing the two-row reset, and only the
                // first table row is copied. With an empty table that one row stays blank, and
                // table rows after the first are never shown.
                case "STCG_2a":
                    {
                        sprITRDetails_Sheet1.RowCount = 1;
                        if (dtSTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                // Three columns, col1 to col3, into cell columns 0 to 2.
                case "STCG_LandDed":
                    {
                        int loopTo11 = dtSTCG_LandDed.Rows.Count - 1;
                        for (int i = 0; i <= loopTo11; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSTCG_LandDed.Rows[i]["col3"].ToString();
                        }
                        break;
                    }
                // Nine columns, col1 to col9, into cell columns 0 to 8. Like every other case, it
                // writes cell text only and does not change the sheet's column count.
                case "STCG_Land":
                    {
                        int loopTo12 = dtSTCG_Land.Rows.Count - 1;
                        for (int i = 0; i <= loopTo12; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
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
                // Two-column copy with the standard growth rule.
                case "LTCG_2dDed":
                    {
                        int loopTo13 = dtLTCG_2dDed.Rows.Count - 1;
                        for (int i = 0; i <= loopTo13; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_2dDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_2dDed.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Same single-row handling as STCG_2a: the sheet becomes one row and only the
                // first table row, if any, is copied.
                case "LTCG_2a":
                    {
                        sprITRDetails_Sheet1.RowCount = 1;
                        if (dtLTCG_2a.Rows.Count > 0)
                        {
                            sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy with the standard growth rule.
                case "LTCG_10dDed":
                    {
                        int loopTo14 = dtLTCG_10dDed.Rows.Count - 1;
                        for (int i = 0; i <= loopTo14; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_10dDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_10dDed.Rows[i]["col2"].ToString();
                        }
                        break;
                    }
                // Six columns, col1 to col6, into cell columns 0 to 5.
                case "LTCG_DeemedInc":
                    {

                        int loopTo15 = dtLTCG_DeemedInc.Rows.Count - 1;
                        for (int i = 0; i <= loopTo15; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_DeemedInc.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_DeemedInc.Rows[i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 4].Text = dtLTCG_DeemedInc.Rows[i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 5].Text = dtLTCG_DeemedInc.Rows[i]["col6"].ToString();
                        }
                        break;
                    }
                // The sheet is first set to four rows, so the first three source rows need no
                // growth. The fourth (i = 3) meets 3 >= 3 and grows the sheet to five. For n
                // source rows the sheet ends with the larger of 4 and n + 1 rows.
                case "LTCG_Improve":
                    {
                        sprITRDetails_Sheet1.RowCount = 4;
                        int loopTo16 = dtLTCG_Improve.Rows.Count - 1;
                        for (int i = 0; i <= loopTo16; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                        }
                        break;
                    }
                // Nine columns, laid out like STCG_Land, into cell columns 0 to 8.
                case "LTCG_Land":
                    {
                        int loopTo17 = dtLTCG_Land.Rows.Count - 1;
                        for (int i = 0; i <= loopTo17; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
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
                // Three columns, col1 to col3, laid out like STCG_LandDed.
                case "LTCG_LandDed":
                    {
                        int loopTo18 = dtLTCG_LandDed.Rows.Count - 1;
                        for (int i = 0; i <= loopTo18; i++)
                        {
                            if (i >= Conversions.ToInteger(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = (sprITRDetails_Sheet1.RowCount + 1);
                            }
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_LandDed.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_LandDed.Rows[i]["col3"].ToString();
                        }
                        break;
                    }
            }
            // Runs the sheet's change handler directly once every cell is written, passing null
            // for both sender and event arguments. The handler therefore sees the filled sheet and
            // the "0" text box. It is called for every tag, including ones that matched no case.
            sprITRDetails_Change(null, null);
        }
    }
}
