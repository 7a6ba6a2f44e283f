/*
 * Shows one detail table at a time in the sprITRDetails grid, picked by the string in
 * ITRDetailsTag. ITRDetailsLoad first resets the grid and the txtITRDetails box, then copies the
 * matching DataTable row by row into cells, putting columns col1, col2 and so on into grid columns
 * 0, 1 and so on. Most cases keep one blank row below the copied data, and two tags keep the
 * grid's existing rows instead of clearing them. The tag must be set before ITRDetailsLoad is
 * called. After the copy, sprITRDetails_Change is invoked so that it runs against the newly filled
 * cells.
 */
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Selects which table ITRDetailsLoad copies into the grid. It is matched by exact,
        /// case-sensitive string comparison, both in the reset test and in the switch. A value that
        /// matches no case still clears the grid and the text box but fills nothing.
        /// </summary>
        private string ITRDetailsTag;

        /// <summary>
        /// Fills the detail grid from the DataTable named by ITRDetailsTag and then runs the grid's
        /// change handler. Every looping case uses the same growth rule, so the grid ends with at
        /// least one spare row after the data (see the first case for a worked trace). Cell text
        /// comes from DataRow values through ToString, so a DBNull field shows as an empty cell. A
        /// table that lacks a named column such as "col3" makes the indexer throw partway through
        /// the fill.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // CompareString with false compares as binary, so case matters, and it returns 0 only
            // on a match. The whole test is true unless the tag is one of the two BP tags named
            // here. Those two tags skip the reset, so the grid keeps its current rows and any text
            // in rows past the copied data.
            if (Operators.CompareString(ITRDetailsTag, "BP_IncCredited", false) != 0 & Operators.CompareString(ITRDetailsTag, "BP_Expendebited", false) != 0)
            {
                // Setting the count to 0 first throws away every existing row and its text. The
                // following count of 2 then gives two empty rows, so no stale values from an
                // earlier table remain.
                sprITRDetails_Sheet1.RowCount = 0;
                sprITRDetails_Sheet1.RowCount = 2;
            }
            // The box is set to the text "0" before any case runs. It therefore reads 0 even when
            // the chosen table is empty or no case matches.
            txtITRDetails.Text = Conversions.ToString(0);
            // Each case reads only its own table. A tag with no matching case falls through with
            // the grid as the reset left it.
            switch (ITRDetailsTag)
            {
                // Copies col1 and col2 of each row into grid columns 0 and 1, and this is the
                // pattern that most cases below repeat. Worked example with a two-row grid and
                // three data rows: at i=0 the test 0>=1 fails, at i=1 the test 1>=1 grows the grid
                // to 3, and at i=2 the test 2>=2 grows it to 4. The result is three filled rows
                // and one blank row.
                case "BS_OthRes":
                    {
                        // The loop's upper bound is the table's last row index. An empty table
                        // gives -1, so the loop body never runs and the two blank rows remain. The
                        // checked cast to short throws OverflowException if the table has more
                        // rows than a short index can reach.
                        short num = checked((short)(dtBS_OthRes.Rows.Count - 1));
                        for (short i = 0; i <= num; i = unchecked((short)(i + 1)))
                        {
                            // Row i is the last grid row when i equals RowCount-1. Adding a row at
                            // that point keeps one spare row below whatever has been written so
                            // far.
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            // The row index is widened back to int for the FarPoint cell indexer
                            // and the DataRowCollection indexer.
                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtBS_OthRes.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtBS_OthRes.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // This tag skipped the reset, so the grid starts with whatever rows it already
                // had. The first rows are overwritten with col1 and col2, and any rows past the
                // table's count keep their earlier text. Even from an empty grid, the growth test
                // at i=0 (0>=-1) adds a row before the first write, so the indexes stay in range.
                case "BP_IncCredited":
                    {
                        short num2 = checked((short)(dtBP_IncCredited.Rows.Count - 1));
                        for (short i = 0; i <= num2; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtBP_IncCredited.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtBP_IncCredited.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Copies two columns per row into a grid that the reset left at two empty rows,
                // growing it as in the first case.
                case "BP_Exempt":
                    {
                        short num3 = checked((short)(dtBP_Exempt.Rows.Count - 1));
                        for (short i = 0; i <= num3; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtBP_Exempt.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtBP_Exempt.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Like the other BP tag above, this case writes over the grid's existing rows
                // without clearing them. Leftover rows beyond the table's row count keep their
                // previous contents.
                case "BP_Expendebited":
                    {
                        short num4 = checked((short)(dtBP_Expendebited.Rows.Count - 1));
                        for (short i = 0; i <= num4; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtBP_Expendebited.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtBP_Expendebited.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Same two-column copy as the first case, reading this tag's own table.
                case "ER_Expenses":
                    {
                        short num5 = checked((short)(dtER_Expenses.Rows.Count - 1));
                        for (short i = 0; i <= num5; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtER_Expenses.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtER_Expenses.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Copies three columns per row, col1 to col3, into grid columns 0 to 2.
                case "ER_OthInc":
                    {
                        short num6 = checked((short)(dtER_OthInc.Rows.Count - 1));
                        for (short i = 0; i <= num6; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtER_OthInc.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtER_OthInc.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtER_OthInc.Rows[(int)i]["col3"].ToString();
                        }
                        break;
                    }
                // Two-column copy. Grid rows after the last data row stay blank because of the
                // reset and the growth rule.
                case "EC_CapitalExp":
                    {
                        short num7 = checked((short)(dtEC_CapitalExp.Rows.Count - 1));
                        for (short i = 0; i <= num7; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtEC_CapitalExp.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtEC_CapitalExp.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy from this tag's own table, with the same spare-row growth.
                case "EC_OthInc":
                    {
                        short num8 = checked((short)(dtEC_OthInc.Rows.Count - 1));
                        for (short i = 0; i <= num8; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtEC_OthInc.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtEC_OthInc.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Two-column copy. An empty table leaves the two blank rows made by the reset.
                case "AI_OthInc":
                    {
                        short num9 = checked((short)(dtAI_OthInc.Rows.Count - 1));
                        for (short i = 0; i <= num9; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtAI_OthInc.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtAI_OthInc.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Copies five columns per row, col1 to col5, into grid columns 0 to 4.
                case "STCG_DeemedCG":
                    {
                        short num10 = checked((short)(dtSTCG_DeemedCG.Rows.Count - 1));
                        for (short i = 0; i <= num10; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtSTCG_DeemedCG.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtSTCG_DeemedCG.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtSTCG_DeemedCG.Rows[(int)i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 3].Text = dtSTCG_DeemedCG.Rows[(int)i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 4].Text = dtSTCG_DeemedCG.Rows[(int)i]["col5"].ToString();
                        }
                        break;
                    }
                // Two-column copy from this tag's table into columns 0 and 1.
                case "STCG_6FDed":
                    {
                        short num11 = checked((short)(dtSTCG_6FDed.Rows.Count - 1));
                        for (short i = 0; i <= num11; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtSTCG_6FDed.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtSTCG_6FDed.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Shows only a single row. The grid is cut from two rows to one, and there is no
                // loop, so any table rows after the first are not shown.
                case "STCG_2a":
                    sprITRDetails_Sheet1.RowCount = 1;
                    // This guard stops Rows[0] from throwing on an empty table. In that case the
                    // single row stays blank.
                    if (dtSTCG_2a.Rows.Count > 0)
                    {
                        sprITRDetails_Sheet1.Cells[0, 0].Text = dtSTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtSTCG_2a.Rows[0]["col2"].ToString();
                    }
                    break;
                // Copies three columns per row into grid columns 0 to 2.
                case "STCG_LandDed":
                    {
                        short num12 = checked((short)(dtSTCG_LandDed.Rows.Count - 1));
                        for (short i = 0; i <= num12; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtSTCG_LandDed.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtSTCG_LandDed.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtSTCG_LandDed.Rows[(int)i]["col3"].ToString();
                        }
                        break;
                    }
                // Copies nine columns per row, col1 to col9, into grid columns 0 to 8. The grid
                // must already have at least nine columns, because only rows are added here.
                case "STCG_Land":
                    {
                        short num13 = checked((short)(dtSTCG_Land.Rows.Count - 1));
                        for (short i = 0; i <= num13; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtSTCG_Land.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtSTCG_Land.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtSTCG_Land.Rows[(int)i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 3].Text = dtSTCG_Land.Rows[(int)i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 4].Text = dtSTCG_Land.Rows[(int)i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 5].Text = dtSTCG_Land.Rows[(int)i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 6].Text = dtSTCG_Land.Rows[(int)i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 7].Text = dtSTCG_Land.Rows[(int)i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 8].Text = dtSTCG_Land.Rows[(int)i]["col9"].ToString();
                        }
                        break;
                    }
                // Two-column copy with the usual spare-row growth.
                case "LTCG_2dDed":
                    {
                        short num14 = checked((short)(dtLTCG_2dDed.Rows.Count - 1));
                        for (short i = 0; i <= num14; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_2dDed.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_2dDed.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Works like the other one-row case above: the grid is cut to one row, and at most
                // the table's first row is shown in columns 0 and 1.
                case "LTCG_2a":
                    sprITRDetails_Sheet1.RowCount = 1;
                    if (dtLTCG_2a.Rows.Count > 0)
                    {
                        sprITRDetails_Sheet1.Cells[0, 0].Text = dtLTCG_2a.Rows[0]["col1"].ToString();
                        sprITRDetails_Sheet1.Cells[0, 1].Text = dtLTCG_2a.Rows[0]["col2"].ToString();
                    }
                    break;
                // Two-column copy from this tag's own table.
                case "LTCG_10dDed":
                    {
                        short num15 = checked((short)(dtLTCG_10dDed.Rows.Count - 1));
                        for (short i = 0; i <= num15; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_10dDed.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_10dDed.Rows[(int)i]["col2"].ToString();
                        }
                        break;
                    }
                // Writes cell columns 0 to 4 of each grid row from this table, which needs columns
                // col1 to col6 to exist or the indexer throws.
                case "LTCG_DeemedInc":
                    {
                        short num16 = checked((short)(dtLTCG_DeemedInc.Rows.Count - 1));
                        for (short i = 0; i <= num16; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_DeemedInc.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_DeemedInc.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtLTCG_DeemedInc.Rows[(int)i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 3].Text = dtLTCG_DeemedInc.Rows[(int)i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 4].Text = dtLTCG_DeemedInc.Rows[(int)i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 4].Text = dtLTCG_DeemedInc.Rows[(int)i]["col6"].ToString();
                        }
                        break;
                    }
                case "LTCG_Improve":
                    {
                        // Sets a floor of four grid rows, replacing the two made by the reset.
                        // With 2 data rows no growth happens and rows 2 and 3 stay blank. With 5
                        // data rows, i=3 (3>=3) grows the grid to 5 and i=4 (4>=4) grows it to 6,
                        // so one blank row follows.
                        sprITRDetails_Sheet1.RowCount = 4;
                        short num17 = checked((short)(dtLTCG_Improve.Rows.Count - 1));
                        for (short i = 0; i <= num17; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            // Copies four columns per row, col1 to col4, into grid columns 0 to 3.
                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_Improve.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_Improve.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtLTCG_Improve.Rows[(int)i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 3].Text = dtLTCG_Improve.Rows[(int)i]["col4"].ToString();
                        }
                        break;
                    }
                // Nine-column copy into grid columns 0 to 8, with the same column-count need as
                // the other nine-column case.
                case "LTCG_Land":
                    {
                        short num18 = checked((short)(dtLTCG_Land.Rows.Count - 1));
                        for (short i = 0; i <= num18; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_Land.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_Land.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtLTCG_Land.Rows[(int)i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 3].Text = dtLTCG_Land.Rows[(int)i]["col4"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 4].Text = dtLTCG_Land.Rows[(int)i]["col5"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 5].Text = dtLTCG_Land.Rows[(int)i]["col6"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 6].Text = dtLTCG_Land.Rows[(int)i]["col7"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 7].Text = dtLTCG_Land.Rows[(int)i]["col8"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 8].Text = dtLTCG_Land.Rows[(int)i]["col9"].ToString();
                        }
                        break;
                    }
                // Copies three columns per row into grid columns 0 to 2.
                case "LTCG_LandDed":
                    {
                        short num19 = checked((short)(dtLTCG_LandDed.Rows.Count - 1));
                        for (short i = 0; i <= num19; i = unchecked((short)(i + 1)))
                        {
                            if (i >= checked(sprITRDetails_Sheet1.RowCount - 1))
                            {
                                sprITRDetails_Sheet1.RowCount = checked(sprITRDetails_Sheet1.RowCount + 1);
                            }

                            sprITRDetails_Sheet1.Cells[(int)i, 0].Text = dtLTCG_LandDed.Rows[(int)i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 1].Text = dtLTCG_LandDed.Rows[(int)i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[(int)i, 2].Text = dtLTCG_LandDed.Rows[(int)i]["col3"].ToString();
                        }
                        break;
                    }
            }
            // Calls the grid's change handler directly, once, after all cells are written, passing
            // null for both the sender and the event arguments. That handler must therefore not
            // depend on either argument when reached from here.
            sprITRDetails_Change(null, null);
        }
    }
}
