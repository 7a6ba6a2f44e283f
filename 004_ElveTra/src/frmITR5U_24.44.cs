/*
 * Fills the sprITRDetails grid with the rows of one detail table, chosen by the string in
 * ITRDetailsTag. The method first clears the sheet down to two empty rows and resets txtITRDetails
 * to 0. A switch then picks one DataTable for the tag and copies its columns named col1, col2 and
 * so on into sheet columns 0, 1 and so on, row by row. Most tags grow the sheet while copying so
 * that one empty row stays below the data; a few fix the row count or the labels instead. When
 * filling is done it calls sprITRDetails_Change itself, so the code there sees the loaded cells.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// All input comes from ITRDetailsTag and the dt tables held on the form, so the table for
        /// the current tag must be filled before this runs. A tag that matches no case leaves two
        /// empty rows and 0 in txtITRDetails.
        /// </summary>
        private void ITRDetailsLoad()
        {
            // Setting the count to zero before setting it to two drops every row from the previous
            // load, so the two rows that follow start without text left over from an earlier tag.
            this.sprITRDetails_Sheet1.RowCount = 0;
            this.sprITRDetails_Sheet1.RowCount = 2;
            // The text box is set back to 0 before any case runs, so a tag with an empty table or
            // no matching case still leaves a defined value. The change handler called at the end
            // can then overwrite it.
            this.txtITRDetails.Text = Conversions.ToString(0);
            string a = this.ITRDetailsTag;
            // Inside this block the short casts and the short loop counters are checked for
            // overflow. A table with more than 32768 rows makes the cast throw OverflowException
            // instead of wrapping to a negative bound.
            checked
            {
                // Each case reads its own DataTable, and column names map one to one onto sheet
                // columns: col1 goes to column 0, col2 to column 1, and so on up to the widest
                // case, where col10 goes to column 9.
                switch (a)
                {
                    // In this case the row labels are fixed text written by the code, and the
                    // table supplies only values. Data row 0 fills the cell beside the first label
                    // and data row 1 the cell beside the second. The sheet is not grown here,
                    // unlike in the other loop cases.
                    case "BP_IncCredited":
                    {
                        // This repeats the count of two set before the switch, so the two label
                        // rows are there before they are written.
                        this.sprITRDetails_Sheet1.RowCount = 2;
                        this.sprITRDetails_Sheet1.Cells[0, 0].Text = "Dividend Income";
                        this.sprITRDetails_Sheet1.Cells[1, 0].Text = "Other than Dividend Income";
                        // With an empty table, Rows.Count - 1 is -1, so the loop below never runs
                        // and the labels stand with blank value cells.
                        short last = (short)(this.dtBP_IncCredited.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtBP_IncCredited.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "LTCG_Improve":
                    {
                        // The sheet starts at four rows for this tag, so at least four rows show
                        // even with fewer data rows. The growth test below first adds a row when
                        // row reaches 3. With four data rows the count ends at 5, and with two
                        // data rows it stays at 4.
                        this.sprITRDetails_Sheet1.RowCount = 4;
                        short last = (short)(this.dtLTCG_Improve.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            // The sheet grows whenever the row about to be written is its last
                            // row, which keeps one empty row below the data. Starting from two
                            // rows: row 0 passes with no change, row 1 raises the count to 3, and
                            // row 2 raises it to 4. Three data rows therefore end on four sheet
                            // rows, and one data row leaves the count at 2.
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtLTCG_Improve.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtLTCG_Improve.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtLTCG_Improve.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtLTCG_Improve.Rows[row]["col4"].ToString();
                        }
                        break;
                    }
                    case "LTCG_9dDed":
                    {
                        // This case has no reset of its own, so it starts from the two rows set
                        // before the switch and follows the same growth rule as the cases below
                        // it.
                        short last = (short)(this.dtLTCG_9dDed.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtLTCG_9dDed.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtLTCG_9dDed.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "LTCG_2a":
                    {
                        // Only one line is shown for this tag: the sheet is cut to a single row
                        // and only the table's first row is copied. Any further rows in dtLTCG_2a
                        // are not displayed.
                        this.sprITRDetails_Sheet1.RowCount = 1;
                        // The guard keeps Rows[0] from being read on an empty table. In that case
                        // the single sheet row stays blank.
                        if (this.dtLTCG_2a.Rows.Count > 0)
                        {
                            this.sprITRDetails_Sheet1.Cells[0, 0].Text = this.dtLTCG_2a.Rows[0]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[0, 1].Text = this.dtLTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                    case "LTCG_DeemedInc":
                    {
                        // Five columns, col1 to col5, are copied for each row, and the sheet grows
                        // past two rows as in the cases above.
                        short last = (short)(this.dtLTCG_DeemedInc.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtLTCG_DeemedInc.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtLTCG_DeemedInc.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtLTCG_DeemedInc.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtLTCG_DeemedInc.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtLTCG_DeemedInc.Rows[row]["col5"].ToString();
                        }
                        break;
                    }
                    case "LTCG_Land":
                    {
                        // This is the widest copy among the capital gain tags: nine columns, col1
                        // to col9, go into sheet columns 0 to 8. The sheet must already have at
                        // least nine columns for these cells to exist.
                        short last = (short)(this.dtLTCG_Land.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtLTCG_Land.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtLTCG_Land.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtLTCG_Land.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtLTCG_Land.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtLTCG_Land.Rows[row]["col5"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 5].Text = this.dtLTCG_Land.Rows[row]["col6"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 6].Text = this.dtLTCG_Land.Rows[row]["col7"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 7].Text = this.dtLTCG_Land.Rows[row]["col8"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 8].Text = this.dtLTCG_Land.Rows[row]["col9"].ToString();
                        }
                        break;
                    }
                    case "LTCG_LandDed":
                    {
                        // Three columns are copied here; the short term land deduction case
                        // further down uses the same layout.
                        short last = (short)(this.dtLTCG_LandDed.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtLTCG_LandDed.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtLTCG_LandDed.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtLTCG_LandDed.Rows[row]["col3"].ToString();
                        }
                        break;
                    }
                    case "STCG_DeemedCG":
                    {
                        // Same five-column layout as LTCG_DeemedInc, but read from
                        // dtSTCG_DeemedCG.
                        short last = (short)(this.dtSTCG_DeemedCG.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtSTCG_DeemedCG.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtSTCG_DeemedCG.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtSTCG_DeemedCG.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtSTCG_DeemedCG.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtSTCG_DeemedCG.Rows[row]["col5"].ToString();
                        }
                        break;
                    }
                    case "STCG_2a":
                    {
                        // Like LTCG_2a, this tag shows one sheet row and copies only the first
                        // data row, and only when the table has at least one row.
                        this.sprITRDetails_Sheet1.RowCount = 1;
                        if (this.dtSTCG_2a.Rows.Count > 0)
                        {
                            this.sprITRDetails_Sheet1.Cells[0, 0].Text = this.dtSTCG_2a.Rows[0]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[0, 1].Text = this.dtSTCG_2a.Rows[0]["col2"].ToString();
                        }
                        break;
                    }
                    case "STCG_6FDed":
                    {
                        // Two columns per row, grown one row at a time as in the other list cases.
                        short last = (short)(this.dtSTCG_6FDed.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtSTCG_6FDed.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtSTCG_6FDed.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "STCG_LandDed":
                    {
                        short last = (short)(this.dtSTCG_LandDed.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtSTCG_LandDed.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtSTCG_LandDed.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtSTCG_LandDed.Rows[row]["col3"].ToString();
                        }
                        break;
                    }
                    case "STCG_Land":
                    {
                        // Nine columns per row, matching the layout of LTCG_Land but read from
                        // dtSTCG_Land.
                        short last = (short)(this.dtSTCG_Land.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtSTCG_Land.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtSTCG_Land.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtSTCG_Land.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtSTCG_Land.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtSTCG_Land.Rows[row]["col5"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 5].Text = this.dtSTCG_Land.Rows[row]["col6"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 6].Text = this.dtSTCG_Land.Rows[row]["col7"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 7].Text = this.dtSTCG_Land.Rows[row]["col8"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 8].Text = this.dtSTCG_Land.Rows[row]["col9"].ToString();
                        }
                        break;
                    }
                    case "PL_TR_OOR":
                    {
                        // The profit and loss cases from here on copy label and value pairs from
                        // col1 and col2 into columns 0 and 1, except the two wider cases
                        // PL_OthBadD and PL_44AE.
                        short last = (short)(this.dtPL_TR_OOR.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_TR_OOR.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_TR_OOR.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "PL_TR_ODE":
                    {
                        short last = (short)(this.dtPL_TR_ODE.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_TR_ODE.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_TR_ODE.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "PL_AOI":
                    {
                        // Same two-column copy, read from dtPL_AOI.
                        short last = (short)(this.dtPL_AOI.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_AOI.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_AOI.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "PL_OthEx":
                    {
                        short last = (short)(this.dtPL_OthEx.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_OthEx.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_OthEx.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "PL_BadD":
                    {
                        // Same two-column copy, read from dtPL_BadD.
                        short last = (short)(this.dtPL_BadD.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_BadD.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_BadD.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                    case "PL_OthBadD":
                    {
                        // The widest case: ten columns, col1 to col10, go into sheet columns 0 to
                        // 9, so the sheet needs at least ten columns for this tag.
                        short last = (short)(this.dtPL_OthBadD.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_OthBadD.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_OthBadD.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtPL_OthBadD.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtPL_OthBadD.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtPL_OthBadD.Rows[row]["col5"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 5].Text = this.dtPL_OthBadD.Rows[row]["col6"].ToString();
                            // Column 6 is the only cell in the method that does not receive its
                            // source text as it stands. The value of col7 is passed through
                            // TPITRMod1.DecodeState first, and the returned string is shown.
                            this.sprITRDetails_Sheet1.Cells[row, 6].Text = TPITRMod1.DecodeState(this.dtPL_OthBadD.Rows[row]["col7"].ToString());
                            this.sprITRDetails_Sheet1.Cells[row, 7].Text = this.dtPL_OthBadD.Rows[row]["col8"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 8].Text = this.dtPL_OthBadD.Rows[row]["col9"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 9].Text = this.dtPL_OthBadD.Rows[row]["col10"].ToString();
                        }
                        break;
                    }
                    case "PL_44AE":
                    {
                        // Five columns per row are copied from dtPL_44AE into sheet columns 0 to
                        // 4.
                        short last = (short)(this.dtPL_44AE.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtPL_44AE.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtPL_44AE.Rows[row]["col2"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 2].Text = this.dtPL_44AE.Rows[row]["col3"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 3].Text = this.dtPL_44AE.Rows[row]["col4"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 4].Text = this.dtPL_44AE.Rows[row]["col5"].ToString();
                        }
                        break;
                    }
                    case "BP_Exempt":
                    {
                        // The last case copies two columns from dtBP_Exempt and uses the same
                        // growth rule as the list cases above it.
                        short last = (short)(this.dtBP_Exempt.Rows.Count - 1);
                        for (short row = 0; row <= last; row++)
                        {
                            if (row >= this.sprITRDetails_Sheet1.RowCount - 1)
                            {
                                this.sprITRDetails_Sheet1.RowCount += 1;
                            }
                            this.sprITRDetails_Sheet1.Cells[row, 0].Text = this.dtBP_Exempt.Rows[row]["col1"].ToString();
                            this.sprITRDetails_Sheet1.Cells[row, 1].Text = this.dtBP_Exempt.Rows[row]["col2"].ToString();
                        }
                        break;
                    }
                }
            }
            // The change handler is called directly with null for both the sender and the event
            // arguments, so that code must not depend on either of them. It runs only after every
            // cell for the tag is written, so anything it works out from the sheet, including the
            // value left in txtITRDetails, reflects the complete load.
            this.sprITRDetails_Change(null, null);
        }
    }
}
