/*
 * Closes the detail-entry panel and copies what was typed into it back into the return schedules.
 * It hides grbITRDetails and calls the detail grid's change handler. It then switches on
 * ITRDetailsTag to find which schedule opened the panel. Each case writes one of two things into a
 * fixed cell of a schedule grid (LTCG, STCG, land, salary, trading, P&L or BP): the txtITRDetails
 * amount, a value capped by the cell above it, or per-column sums of the detail rows. Most cases
 * also clear a matching DataTable and refill it with one row per detail-grid row, each stamped
 * with the assessee number, AY, tag and "ITR-3". Many cases then call the target grid's Change
 * handler with null arguments, so that handler runs only after the new cell value is in place.
 */
using System;
using System.ComponentModel;
using System.Data;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;


namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Relies on form state set before the click: ITRDetailsTag must hold the key of the
        /// schedule being edited, and the rows must already be entered in sprITRDetails_Sheet1.
        /// Both the grid and txtITRDetails are read only after sprITRDetails_Change has run.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {

            // The panel is hidden before any case runs, so it closes even when the tag matches no
            // case.
            grbITRDetails.Visible = false;
            // Runs with null sender and arguments before any detail cell or text box is read, so
            // whatever it leaves in the grid or text box is what the cases below see.
            sprITRDetails_Change(null, null);
            // A null tag becomes the empty string, which matches no case, so nothing is written.
            // Matching is exact and case-sensitive.
            switch (ITRDetailsTag ?? "")
            {
                // Detail rows here carry a 1-based land-grid column index in column 0 and an
                // amount in column 3. The per-column sums land in row 8 of the LTCG land grid.
                case "LTCG_Improve":
                    {
                        // Land columns start at 4, so grid column col pairs with index col-3:
                        // column 4 with 1, column 5 with 2, and so on up to the last column. The
                        // bounds are cast to short. An empty detail grid gives a bound of -1, and
                        // the inner loop does not run.
                        for (short col = 4, loopTo = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); col <= loopTo; col++)
                        {
                            // Reset for every column, so each column's total holds only the rows
                            // whose index points at it.
                            var TotalCost = 0.0;
                            for (short row = 0, loopTo1 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo1; row++)
                            {
                                // The cell object is compared with the integer using VB comparison
                                // rules, and the amount is parsed with Val, so a non-numeric
                                // amount adds 0. Example: rows (1, …, 1200), (1, …, 300) and (2,
                                // …, 500) give 1500 in column 4, 500 in column 5 and 0 elsewhere.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
                                    TotalCost = TotalCost + Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                            }

                            // Written for every column, zero included, so a total left from an
                            // earlier entry is overwritten rather than kept.
                            sprLTCGLand_Sheet1.Cells[8, col].Value = TotalCost;
                        }

                        // The table is cleared before refilling, so pressing the button again
                        // replaces the stored rows instead of appending to them. An empty detail
                        // grid leaves the table empty.
                        dtLTCG_Improve.Clear();
                        // Every grid row from 0 to NonEmptyRowCount - 1 becomes a table row, in
                        // grid order, whether or not all its cells are filled.
                        for (short row = 0, loopTo2 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo2; row++)
                        {
                            var DtRow = dtLTCG_Improve.NewRow();
                            // Every case below stamps rows the same way: AssesseeNo and AY from
                            // TPITRMod1, Description set to the tag, and ITRType "ITR-3". Only the
                            // Col columns differ from case to case.
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            // Col1, Col2 and Col4 are stored as numbers through Val, so blank or
                            // non-numeric cells become 0. Col3 keeps the cell's display text.
                            DtRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value);
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 1].Value);
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[row, 2].Text;
                            DtRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_Improve.Rows.Add(DtRow);
                        }

                        // Called after row 8 has been rewritten, so the land grid's Change handler
                        // runs with the new totals already in place.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // ESOP only rebuilds its table. No schedule cell is written and no Change handler
                // is called.
                case "ESOP":
                    {
                        // Cleared first, so the table always mirrors the current detail grid
                        // rather than growing with each click.
                        dtESOP.Clear();
                        for (short row = 0, loopTo3 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo3; row++)
                        {
                            var DtRow = dtESOP.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            // Col1 and Col3 go through Val and are stored as numbers. Col2 keeps
                            // the display text.
                            DtRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value);
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[row, 1].Text;
                            DtRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtESOP.Rows.Add(DtRow);
                        }

                        break;
                    }

                // Here column 0 of a detail row holds a 1-based salary-row number and column 2 an
                // amount. The sums go to column 8 of the salary grid.
                case "Sal_89A":
                    {
                        // The table is emptied before it is refilled from the current detail rows
                        // below.
                        dtSal_89A.Clear();
                        // Column 8 of every salary row is zeroed first, because the loop further
                        // down adds onto the existing value. Without this, a second click would
                        // double each total.
                        for (short row = 0, loopTo4 = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); row <= loopTo4; row++)
                            sprSalary_Sheet1.Cells[row, 8].Value = 0;
                        for (short row = 0, loopTo5 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo5; row++)
                        {
                            var DtRow = dtSal_89A.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            // Col1 and Col2 are kept as display text. Only Col3 is parsed with
                            // Val.
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[row, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[row, 1].Text;
                            DtRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtSal_89A.Rows.Add(DtRow);
                        }

                        // Every salary row is matched against every detail row. Example: detail
                        // rows (1, …, 3000), (1, …, 2000) and (2, …, 500) leave 5000 in salary row
                        // 0 and 500 in row 1, and other rows stay 0.
                        for (short Sal89ARow = 0, loopTo6 = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1); Sal89ARow <= loopTo6; Sal89ARow++)
                        {
                            for (short row = 0, loopTo7 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo7; row++)
                            {
                                // Val is applied to the row number, so a text "1" and a numeric 1
                                // both match salary row 0. A blank or non-numeric cell gives 0,
                                // which never equals Sal89ARow + 1, so that row adds to no salary
                                // row.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value) == Sal89ARow + 1)
                                    sprSalary_Sheet1.Cells[Sal89ARow, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[Sal89ARow, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            }
                        }

                        // Invoked once, after all of column 8 has been rebuilt, rather than once
                        // per row.
                        sprSalary_Change(null, null);
                        break;
                    }

                // Copies nine columns verbatim as display text with no parsing. No schedule cell
                // is written and no Change handler is called.
                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        DataRow DtRow;
                        var loopTo8 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        // i is not declared in this method, so this loop and the ones below use a
                        // member of the form. When a loop ends, i holds the detail row count.
                        for (i = 0; i <= loopTo8; i++)
                        {
                            DtRow = dtLTCG_Land.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            DtRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            DtRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            DtRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            DtRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            DtRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            DtRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(DtRow);
                        }

                        break;
                    }

                // The LTCG grid's row 1, column 4 gets the larger of the two values in the first
                // detail row.
                case "LTCG_2a":
                    {
                        // Interaction.IIf evaluates both branches and returns an object; Val turns
                        // blanks into 0. Example: 250000 and 180000 give 250000. When the two are
                        // equal, the second branch is taken, which is the same number.
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtLTCG_2a.Clear();
                        DataRow DtRow;
                        var loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo9; i++)
                        {
                            DtRow = dtLTCG_2a.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(DtRow);
                        }

                        // Called after the cell is written, so the LTCG grid's handler runs with
                        // the new value.
                        sprLTCG_Change(null, null);
                        break;
                    }

                // Takes the amount from the text box, capped by the LTCG cell one row above in
                // column 4.
                case "LTCG_2dDed":
                    {
                        // Writes the smaller of the text-box amount and row 3's value. Example:
                        // 80000 entered against 50000 gives 50000, and 30000 entered gives 30000.
                        // Non-numeric text parses as 0, so 0 is written.
                        sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_2dDed.Clear();
                        DataRow DtRow;
                        // Each detail row is stored with Col1 as text and Col2 parsed with Val.
                        // This case calls no Change handler afterwards.
                        var loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo10; i++)
                        {
                            DtRow = dtLTCG_2dDed.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_2dDed.Rows.Add(DtRow);
                        }

                        break;
                    }

                // The same capping as above, reading row 13 and writing row 14. This case keeps no
                // detail table and calls no handler.
                case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Caps the entered amount by row 23 and writes it to row 24, with no table and no
                // handler call.
                case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // The cap here is read from row 37 but written two rows lower, to row 39.
                case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Caps by row 42 and writes row 43.
                case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Caps by row 57 and writes row 58.
                case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Like 5eDed, the cap is read two rows above the target: from row 71, written to
                // row 73.
                case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                // Caps by row 94 and writes row 95. Unlike the other capped cases, it also
                // rebuilds its table and then calls the LTCG Change handler.
                case "LTCG_10dDed":
                    {
                        sprLTCG_Sheet1.Cells[95, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_10dDed.Clear();
                        DataRow DtRow;
                        var loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo11; i++)
                        {
                            DtRow = dtLTCG_10dDed.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // The amount is parsed from the cell's display text, not its Value.
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_10dDed.Rows.Add(DtRow);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                // Row 98 receives the text-box amount directly, with no cap. No Change handler is
                // called.
                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        DataRow DtRow;
                        var loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo12; i++)
                        {
                            DtRow = dtLTCG_DeemedInc.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            // Col3 takes the raw cell Value object, not Text or a Val result, so
                            // the table gets whatever type the cell holds. Col4 and Col5 are
                            // parsed numbers.
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Value;
                            DtRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            DtRow["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_DeemedInc.Rows.Add(DtRow);
                        }

                        break;
                    }

                // Sums amounts from column 2 of the detail rows for each land column, using the
                // same col-3 index pairing as LTCG_Improve. The results go into row 12 as button
                // cells.
                case "LTCG_LandDed":
                    {
                        for (short col = 4, loopTo13 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); col <= loopTo13; col++)
                        {
                            // Created inside the loop, so each column's cell gets its own object
                            // with its own caption.
                            var CellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            var TotalCost = 0.0;
                            for (short row = 0, loopTo14 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo14; row++)
                            {
                                // Matched with VB object comparison, as in LTCG_Improve, but the
                                // amount is taken from column 2 here rather than column 3.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, false))
                                    TotalCost = TotalCost + Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            }

                            // The check is an exact comparison with zero. No matching rows, or
                            // entries that cancel out such as 100 and -100, both give the
                            // "Details" caption with a value of 0.
                            if (TotalCost == 0.0)
                            {
                                CellType.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = CellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = 0;
                            }
                            else
                            {
                                // Otherwise the button shows the total itself, converted to a
                                // string; for example, 1500 shows as "1500". The cell value holds
                                // the same number.
                                CellType.Text = Conversions.ToString(TotalCost);
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = CellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = TotalCost;
                            }
                        }

                        // The detail table is rebuilt after every column's caption is set. Col1
                        // and Col2 are text and Col3 is numeric.
                        dtLTCG_LandDed.Clear();
                        DataRow DtRow;
                        var loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo15; i++)
                        {
                            DtRow = dtLTCG_LandDed.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtLTCG_LandDed.Rows.Add(DtRow);
                        }

                        // Called last, after both row 12 and the table reflect the new entries.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // Puts the text-box amount into a single STCG cell, row 50 of column 4, as a
                // button. A zero amount shows "Details".
                case "STCG_DeemedCG":
                    {
                        var CellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        // Any text that Val reads as 0, including blank text, takes the "Details"
                        // branch.
                        if (Conversion.Val(txtITRDetails.Text) == 0.0)
                        {
                            CellType.Text = "Details";
                            sprSTCG_Sheet1.Cells[50, 4].CellType = CellType;
                            sprSTCG_Sheet1.Cells[50, 4].Value = 0;
                        }
                        else
                        {
                            // The caption and the value both come from the same text, so the
                            // button text and the stored number agree.
                            CellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[50, 4].CellType = CellType;
                            sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_DeemedCG.Clear();
                        DataRow DtRow;
                        var loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo16; i++)
                        {
                            DtRow = dtSTCG_DeemedCG.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Col4 and Col5 are parsed from display text. Col1 to Col3 stay as
                            // text.
                            DtRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            DtRow["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtSTCG_DeemedCG.Rows.Add(DtRow);
                        }

                        break;
                    }

                // Same button logic as STCG_DeemedCG, but for row 47 of the STCG grid.
                case "STCG_6FDed":
                    {
                        var CellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0.0)
                        {
                            CellType.Text = "Details";
                            sprSTCG_Sheet1.Cells[47, 4].CellType = CellType;
                            sprSTCG_Sheet1.Cells[47, 4].Value = 0;
                        }
                        else
                        {
                            CellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[47, 4].CellType = CellType;
                            sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        // Rows are stored with Col1 as text and Col2 parsed. No Change handler is
                        // called in this case.
                        dtSTCG_6FDed.Clear();
                        DataRow DtRow;
                        var loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo17; i++)
                        {
                            DtRow = dtSTCG_6FDed.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtSTCG_6FDed.Rows.Add(DtRow);
                        }

                        break;
                    }

                // Mirrors LTCG_Land: nine text columns into a separate table, with nothing written
                // to a grid.
                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        DataRow DtRow;
                        var loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo18; i++)
                        {
                            DtRow = dtSTCG_Land.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            DtRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            DtRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            DtRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            DtRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            DtRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            DtRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            DtRow["ITRType"] = "ITR-3";
                            dtSTCG_Land.Rows.Add(DtRow);
                        }

                        break;
                    }

                // Per-column sums for the STCG land grid, written as button cells in row 11.
                case "STCG_LandDed":
                    {
                        for (short col = 4, loopTo19 = (short)(sprSTCGLand_Sheet1.ColumnCount - 1); col <= loopTo19; col++)
                        {
                            var CellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            var TotalCost = 0.0;
                            for (short row = 0, loopTo20 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); row <= loopTo20; row++)
                            {
                                // This case compares after Val rather than by object, so a text
                                // "2" and a numeric 2 both select column 5. Blank cells give 0 and
                                // match no column.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value) == col - 3)
                                    TotalCost = TotalCost + Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                            }

                            // An exact zero, from no matching rows or from offsetting amounts,
                            // shows the "Details" caption.
                            if (TotalCost == 0.0)
                            {
                                CellType.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = CellType;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = 0;
                            }
                            else
                            {
                                CellType.Text = Conversions.ToString(TotalCost);
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = CellType;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = TotalCost;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        DataRow DtRow;
                        var loopTo21 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo21; i++)
                        {
                            DtRow = dtSTCG_LandDed.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            // Col1 here is the parsed column index, not the text shown in the
                            // grid.
                            DtRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            DtRow["ITRType"] = "ITR-3";
                            dtSTCG_LandDed.Rows.Add(DtRow);
                        }

                        // Called only after row 11 and the table are both updated.
                        sprSTCGLand_Change(null, null);
                        break;
                    }

                // Mirrors LTCG_2a on the STCG grid: row 1, column 4 gets the larger of the first
                // detail row's two values.
                case "STCG_2a":
                    {
                        // Example: 40000 and 65000 give 65000; blank cells count as 0.
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtSTCG_2a.Clear();
                        DataRow DtRow;
                        var loopTo22 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo22; i++)
                        {
                            DtRow = dtSTCG_2a.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            DtRow["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(DtRow);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }

                // The text-box amount goes to row 4, column 6 of the trading grid, then the grid's
                // Change handler runs.
                case "PL_TR_OOR":
                    {
                        // Taken from txtITRDetails, not summed from the detail rows stored below.
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        DataRow DtRow;
                        var loopTo23 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo23; i++)
                        {
                            DtRow = dtPL_TR_OOR.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(DtRow);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                // The same pattern for row 25, column 6 of the trading grid.
                case "PL_TR_ODE":
                    {
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        DataRow DtRow;
                        var loopTo24 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo24; i++)
                        {
                            DtRow = dtPL_TR_ODE.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(DtRow);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                // Writes the text-box amount to row 12, column 6 of the P&L grid and then calls
                // its Change handler.
                case "PL_AOI":
                    {
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        DataRow DtRow;
                        var loopTo25 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo25; i++)
                        {
                            DtRow = dtPL_AOI.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(DtRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Writes the text-box amount to row 82, column 6 of the P&L grid. Only rows with a
                // nonzero amount are kept in the table.
                case "PL_OthEx":
                    {
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        DataRow DtRow;
                        var loopTo26 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo26; i++)
                        {
                            // Rows whose amount parses to 0, including blank rows and rows with
                            // only a description, are skipped. The table can therefore hold fewer
                            // rows than the grid shows.
                            if (Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value) != 0.0)
                            {
                                DtRow = dtPL_OthEx.NewRow();
                                DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                DtRow["AY"] = TPITRMod1.strAY;
                                DtRow["Description"] = ITRDetailsTag;
                                DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                DtRow["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(DtRow);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Writes row 83, column 6 of the P&L grid. Detail rows keep one text column and
                // two parsed amounts.
                case "PL_BadD":
                    {
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        DataRow DtRow;
                        var loopTo27 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo27; i++)
                        {
                            DtRow = dtPL_BadD.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(DtRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Writes row 84, column 6 of the P&L grid. Detail rows keep nine text columns and
                // one parsed amount in Col10.
                case "PL_OthBadD":
                    {
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        DataRow DtRow;
                        var loopTo28 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo28; i++)
                        {
                            DtRow = dtPL_OthBadD.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            DtRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            DtRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            DtRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            DtRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            DtRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            DtRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // Only the tenth column is parsed with Val; the earlier nine are
                            // stored as display text.
                            DtRow["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(DtRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // Writes row 118, column 6 of the P&L grid and stores five columns per detail row.
                case "PL_44AE":
                    {
                        sprPLAccount_Sheet1.Cells[118, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        DataRow DtRow;
                        var loopTo29 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo29; i++)
                        {
                            DtRow = dtPL_44AE.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            DtRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // Only Col4 is parsed with Val; the other four columns keep their
                            // display text.
                            DtRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            DtRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            DtRow["ITRType"] = "ITR-3";
                            dtPL_44AE.Rows.Add(DtRow);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                // The text-box amount goes to row 28, column 5 of the BP schedule grid, then that
                // grid's Change handler runs.
                case "BP_Exempt":
                    {
                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        DataRow DtRow;
                        var loopTo30 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo30; i++)
                        {
                            DtRow = dtBP_Exempt.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtBP_Exempt.Rows.Add(DtRow);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                // Like BP_Exempt, but the amount goes to row 7, column 5 of the BP schedule grid.
                case "BP_IncCredited":
                    {
                        // Unlocks column 0 of the detail grid after the panel has been hidden.
                        // Nothing in this method locks it again, so it stays editable the next
                        // time the grid is shown.
                        sprITRDetails_Sheet1.Columns[0].Locked = false;
                        sprSchBP_Sheet1.Cells[7, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        DataRow DtRow;
                        var loopTo31 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo31; i++)
                        {
                            DtRow = dtBP_IncCredited.NewRow();
                            DtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            DtRow["AY"] = TPITRMod1.strAY;
                            DtRow["Description"] = ITRDetailsTag;
                            DtRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            DtRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            DtRow["ITRType"] = "ITR-3";
                            dtBP_IncCredited.Rows.Add(DtRow);
                        }

                        // Called after both the cell and the table are updated, as in BP_Exempt.
                        sprSchBP_Change(null, null);
                        break;
                    }
            }
        }
    }
}
