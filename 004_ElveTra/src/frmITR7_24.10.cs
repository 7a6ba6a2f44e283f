/*
 * Copies the rows of one form-level DataTable into the sprITRDetails_Sheet1 grid. It picks the
 * table by comparing the string field ITRDetailsTag against a fixed set of tags, and each tag is
 * tied to one table. For each row, table columns col1, col2 and so on are written as text to grid
 * columns 0, 1 and so on, and the number of columns copied is fixed per tag. Except for two tags,
 * the grid is first emptied, and the looping branches grow it so that a trailing blank row follows
 * the copied rows. The method reads state shared across the partial class (the tag, the tables,
 * the grid and txtITRDetails), so the tag and its table must be set before it runs, and it ends by
 * calling the grid's change handler directly.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra {
    public partial class frmITR7_24 : Form {

        /// <summary>
        /// Takes no arguments and returns nothing: all input comes from ITRDetailsTag and the
        /// matching dt table, and all output goes to the grid, txtITRDetails and whatever
        /// sprITRDetails_Change does. A tag that matches none of the branches still clears the grid
        /// to two blank rows, sets the text box and calls the handler, so an unknown tag leaves an
        /// empty grid rather than raising an error.
        /// </summary>
        private void ITRDetailsLoad() {
            string a;
            // The grid is emptied for every tag except BP_IncCredited and BP_Expendebited. The
            // single | evaluates both comparisons, and CompareString with false compares the
            // strings exactly, case included. For those two tags the grid keeps its current row
            // count and any cells below the copied rows, and the copy only overwrites rows 0 to
            // n-1.
            if (!(Operators.CompareString(ITRDetailsTag, "BP_IncCredited", false) == 0 | Operators.CompareString(ITRDetailsTag, "BP_Expendebited", false) == 0)) {
                // Dropping to zero rows and then setting two discards every existing cell, so the
                // grid restarts as two blank rows. The loops below rely on this starting size to
                // leave one blank row after the data.
                sprITRDetails_Sheet1.RowCount = 0;
                sprITRDetails_Sheet1.RowCount = 2;
            }
            // The text box is reset to "0" before any branch runs, for every tag, including a tag
            // that matches no branch.
            txtITRDetails.Text = Conversions.ToString(0);
            // The tag is read once into a local, so every comparison in the chain tests the same
            // value.
            a = ITRDetailsTag;
            // BS_OthRes: copies two columns per row from dtBS_OthRes.
            if (Operators.CompareString(a, "BS_OthRes", false) == 0) {
                checked {
                    // index and sheetView are declared fresh in each branch; sheetView only ever
                    // holds the same grid object as sprITRDetails_Sheet1.
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    // num is the last row index, so the loop runs Rows.Count times, and not at all
                    // for an empty table (num = -1).
                    int num = dtBS_OthRes.Rows.Count - 1;
                    index = 0;

                    while (index <= num) {
                        // This growth test is the same in every loop: a row is added when the row
                        // about to be filled is the grid's current last row, keeping one spare row
                        // below the data. Tracing from the two-row start with three table rows:
                        // index 0 (0 >= 1 false) fills row 0; index 1 (1 >= 1) grows the grid to 3
                        // and fills row 1; index 2 (2 >= 2) grows it to 4 and fills row 2, leaving
                        // row 3 blank. A one-row table leaves 2 rows, and an empty table leaves 2
                        // blank rows.
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            FarPoint.Win.Spread.SheetView sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            // Both variables point to the same grid, so this adds exactly one row.
                            // Inside checked, an overflowing RowCount + 1 would throw
                            // OverflowException instead of wrapping.
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        // Values are copied as text through ToString, so a DBNull cell shows as an
                        // empty string and a number shows in its default string form. A table
                        // without a col1 or col2 column makes the DataRow indexer throw.
                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtBS_OthRes.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtBS_OthRes.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "BP_IncCredited", false) == 0) {
                // BP_IncCredited: copies two columns without clearing the grid first. If the grid
                // starts at 0 rows, the growth test (0 >= -1, then 1 >= 0, and so on) adds one row
                // per copied row, so n table rows give exactly n grid rows and no trailing blank.
                // If the grid already holds more rows than the table, the extra rows keep their
                // old contents.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num2 = dtBP_IncCredited.Rows.Count - 1;
                    index = 0;

                    while (index <= num2) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        // Because this tag skips the clear, these writes replace whatever rows 0
                        // to n-1 held from an earlier load.
                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtBP_IncCredited.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtBP_IncCredited.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "BP_Exempt", false) == 0) {
                // BP_Exempt: copies two columns from dtBP_Exempt into the freshly cleared grid.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num3 = dtBP_Exempt.Rows.Count - 1;
                    index = 0;

                    while (index <= num3) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtBP_Exempt.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtBP_Exempt.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "BP_Expendebited", false) == 0) {
                // BP_Expendebited: copies two columns and, like BP_IncCredited, keeps the grid's
                // existing rows, so its row count and any stale rows below the data depend on what
                // the grid held before the call.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num4 = dtBP_Expendebited.Rows.Count - 1;
                    index = 0;

                    while (index <= num4) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtBP_Expendebited.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtBP_Expendebited.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "ER_Expenses", false) == 0) {
                // ER_Expenses: copies two columns from dtER_Expenses.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num5 = dtER_Expenses.Rows.Count - 1;
                    index = 0;

                    while (index <= num5) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtER_Expenses.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtER_Expenses.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "ER_OthInc", false) == 0) {
                // ER_OthInc: copies three columns per row. Only the row count is adjusted here;
                // the grid's column count is left as it is.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num6 = dtER_OthInc.Rows.Count - 1;
                    index = 0;

                    while (index <= num6) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtER_OthInc.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtER_OthInc.Rows[index]["col2"]).ToString();
                        // col3 lands in grid column 2, the one column this tag fills beyond the
                        // two-column layout.
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtER_OthInc.Rows[index]["col3"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "EC_CapitalExp", false) == 0) {
                // EC_CapitalExp: copies two columns from dtEC_CapitalExp.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num7 = dtEC_CapitalExp.Rows.Count - 1;
                    index = 0;

                    while (index <= num7) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtEC_CapitalExp.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtEC_CapitalExp.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "EC_OthInc", false) == 0) {
                // EC_OthInc: copies two columns from dtEC_OthInc.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num8 = dtEC_OthInc.Rows.Count - 1;
                    index = 0;

                    while (index <= num8) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtEC_OthInc.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtEC_OthInc.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "AI_OthInc", false) == 0) {
                // AI_OthInc: copies two columns from dtAI_OthInc.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num9 = dtAI_OthInc.Rows.Count - 1;
                    index = 0;

                    while (index <= num9) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtAI_OthInc.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtAI_OthInc.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "STCG_DeemedCG", false) == 0) {
                // STCG_DeemedCG: copies five columns, col1 to col5 going to grid columns 0 to 4.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num10 = dtSTCG_DeemedCG.Rows.Count - 1;
                    index = 0;

                    while (index <= num10) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtSTCG_DeemedCG.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtSTCG_DeemedCG.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtSTCG_DeemedCG.Rows[index]["col3"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 3].Text = (dtSTCG_DeemedCG.Rows[index]["col4"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 4].Text = (dtSTCG_DeemedCG.Rows[index]["col5"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "STCG_6FDed", false) == 0) {
                // STCG_6FDed: copies two columns from dtSTCG_6FDed.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num11 = dtSTCG_6FDed.Rows.Count - 1;
                    index = 0;

                    while (index <= num11) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtSTCG_6FDed.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtSTCG_6FDed.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "STCG_2a", false) == 0) {
                // Single-row case with no loop: the grid, already cleared to two rows, is cut to
                // one, and only the table's first row is copied. Further table rows are ignored,
                // and an empty table leaves one blank row.
                sprITRDetails_Sheet1.RowCount = 1;
                if (dtSTCG_2a.Rows.Count > 0) {
                    // Reached only when the table has at least one row, so Rows[0] is always in
                    // range here.
                    sprITRDetails_Sheet1.Cells[0, 0].Text = (dtSTCG_2a.Rows[0]["col1"]).ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = (dtSTCG_2a.Rows[0]["col2"]).ToString();
                }
            } else if (Operators.CompareString(a, "STCG_LandDed", false) == 0) {
                // STCG_LandDed: copies three columns, col1 to col3.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num12 = dtSTCG_LandDed.Rows.Count - 1;
                    index = 0;

                    while (index <= num12) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtSTCG_LandDed.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtSTCG_LandDed.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtSTCG_LandDed.Rows[index]["col3"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "STCG_Land", false) == 0) {
                // STCG_Land: copies nine columns per row, col1 to col9 going to grid columns 0 to
                // 8; the widest layout in this method, shared with LTCG_Land.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num13 = dtSTCG_Land.Rows.Count - 1;
                    index = 0;

                    while (index <= num13) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtSTCG_Land.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtSTCG_Land.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtSTCG_Land.Rows[index]["col3"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 3].Text = (dtSTCG_Land.Rows[index]["col4"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 4].Text = (dtSTCG_Land.Rows[index]["col5"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 5].Text = (dtSTCG_Land.Rows[index]["col6"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 6].Text = (dtSTCG_Land.Rows[index]["col7"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 7].Text = (dtSTCG_Land.Rows[index]["col8"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 8].Text = (dtSTCG_Land.Rows[index]["col9"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_2dDed", false) == 0) {
                // LTCG_2dDed: copies two columns from dtLTCG_2dDed.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num14 = dtLTCG_2dDed.Rows.Count - 1;
                    index = 0;

                    while (index <= num14) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_2dDed.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_2dDed.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_2a", false) == 0) {
                // Same single-row handling as STCG_2a, reading dtLTCG_2a: one grid row, filled
                // only when the table is not empty.
                sprITRDetails_Sheet1.RowCount = 1;
                if (dtLTCG_2a.Rows.Count > 0) {
                    sprITRDetails_Sheet1.Cells[0, 0].Text = (dtLTCG_2a.Rows[0]["col1"]).ToString();
                    sprITRDetails_Sheet1.Cells[0, 1].Text = (dtLTCG_2a.Rows[0]["col2"]).ToString();
                }
            } else if (Operators.CompareString(a, "LTCG_10dDed", false) == 0) {
                // LTCG_10dDed: copies two columns from dtLTCG_10dDed.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num15 = dtLTCG_10dDed.Rows.Count - 1;
                    index = 0;

                    while (index <= num15) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_10dDed.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_10dDed.Rows[index]["col2"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_DeemedInc", false) == 0) {
                // LTCG_DeemedInc: copies five columns, the same layout width as STCG_DeemedCG.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num16 = dtLTCG_DeemedInc.Rows.Count - 1;
                    index = 0;

                    while (index <= num16) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_DeemedInc.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_DeemedInc.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtLTCG_DeemedInc.Rows[index]["col3"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 3].Text = (dtLTCG_DeemedInc.Rows[index]["col4"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 4].Text = (dtLTCG_DeemedInc.Rows[index]["col5"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_Improve", false) == 0) {
                // Starts from four rows instead of two, so the grid keeps at least four rows and
                // growth only begins at index 3. With five table rows, index 3 grows the grid to 5
                // and index 4 grows it to 6, leaving rows 0 to 4 filled and row 5 blank. With two
                // table rows the grid stays at 4, with rows 2 and 3 blank.
                sprITRDetails_Sheet1.RowCount = 4;
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num17 = dtLTCG_Improve.Rows.Count - 1;
                    index = 0;

                    while (index <= num17) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        // Four columns are copied per row, col1 to col4 going to grid columns 0 to
                        // 3.
                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_Improve.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_Improve.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtLTCG_Improve.Rows[index]["col3"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 3].Text = (dtLTCG_Improve.Rows[index]["col4"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_Land", false) == 0) {
                // LTCG_Land: copies nine columns per row, in the same column order as STCG_Land.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num18 = dtLTCG_Land.Rows.Count - 1;
                    index = 0;

                    while (index <= num18) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_Land.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_Land.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtLTCG_Land.Rows[index]["col3"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 3].Text = (dtLTCG_Land.Rows[index]["col4"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 4].Text = (dtLTCG_Land.Rows[index]["col5"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 5].Text = (dtLTCG_Land.Rows[index]["col6"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 6].Text = (dtLTCG_Land.Rows[index]["col7"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 7].Text = (dtLTCG_Land.Rows[index]["col8"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 8].Text = (dtLTCG_Land.Rows[index]["col9"]).ToString();
                        index++;
                    }
                }
            } else if (Operators.CompareString(a, "LTCG_LandDed", false) == 0) {
                // LTCG_LandDed: copies three columns, matching the STCG_LandDed layout.
                checked {
                    int index = default(int);
                    FarPoint.Win.Spread.SheetView sheetView = default(FarPoint.Win.Spread.SheetView);
                    int num19 = dtLTCG_LandDed.Rows.Count - 1;
                    index = 0;

                    while (index <= num19) {
                        if (index >= sprITRDetails_Sheet1.RowCount - 1) {
                            var sheetView2 = sprITRDetails_Sheet1;
                            sheetView = sheetView2;
                            sheetView2.RowCount = sheetView.RowCount + 1;
                        }

                        sprITRDetails_Sheet1.Cells[index, 0].Text = (dtLTCG_LandDed.Rows[index]["col1"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 1].Text = (dtLTCG_LandDed.Rows[index]["col2"]).ToString();
                        sprITRDetails_Sheet1.Cells[index, 2].Text = (dtLTCG_LandDed.Rows[index]["col3"]).ToString();
                        index++;
                    }
                }
            }

            // Runs after every branch, including the no-match path, so the handler sees the
            // finished grid. It is called directly with null sender and event arguments, so any
            // use of either inside the handler would meet null.
            sprITRDetails_Change(null, null);
        }
    }
}
