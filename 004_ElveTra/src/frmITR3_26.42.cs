/*
 * Writes the entries of a shared details grid back into one of several schedule grids when its
 * confirm button is clicked. ITRDetailsTag names the schedule the grid was opened for, and the
 * switch picks the matching case. Many cases first write a figure into a fixed cell of that
 * schedule: a per-column sum, a capped amount, a maximum or the total typed in txtITRDetails.
 * Every case then clears its own DataTable and rebuilds it from the grid's filled rows, stamping
 * each row with the assessee number and assessment year from TPITRMod1, the tag as Description and
 * the form type. Most cases end by calling the schedule's change handler so that its dependent
 * cells recalculate from the new figure.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.IO.Compression;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Confirm handler for the details panel. Nothing is validated: empty or non-numeric cells
        /// become 0 through Conversion.Val. A grid with no filled rows gives a loop bound of -1, so
        /// no loop body runs, the matching DataTable is cleared and left empty, and totals summed
        /// from the grid come out as 0.
        /// </summary>
        private void btnITRDetails_Click(object sender, System.EventArgs e)
        {
            // The panel is shared by every case below, so it is hidden here whichever tag is
            // active.
            grbITRDetails.Visible = false;
            // The grid's change handler is called directly with null sender and arguments, so it
            // must not dereference either of them. It runs before any case reads the grid or
            // txtITRDetails.
            sprITRDetails_Change(null, null);
            // A null tag becomes the empty string, which matches no case. The method then does
            // nothing beyond hiding the panel and running the handler above.
            switch (ITRDetailsTag ?? "")
            {
                // Splits cost and consideration across the columns of the long-term land sheet,
                // then stores the grid rows.
                case "LTCG_Improve": // Sch. Cap Gains
                    {
                        // Columns from index 4 onward each stand for one entry. A details row
                        // belongs to column j when its first cell equals j - 3, so column 4 takes
                        // rows numbered 1 and column 5 takes rows numbered 2. Convert.ToInt16
                        // throws OverflowException if the bound does not fit in a short.
                        var loopTo = System.Convert.ToInt16(sprLTCGLand_Sheet1.ColumnCount - 1);
                        for (short j = 4; j <= loopTo; j++)
                        {
                            // Both sums restart for each column, so a column never picks up rows
                            // that belong to another column.
                            double intCost = 0;
                            double intConsideration = 0;
                            var loopTo1 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (short i = 0; i <= loopTo1; i++)
                            {
                                // The cell's object value is compared late-bound with the integer,
                                // the way Visual Basic's = operator would compare them, using
                                // binary rather than text comparison for strings.
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, j - 3, false))
                                {
                                    // Column 1 of a matching row is summed as cost and column 3 as
                                    // consideration. For example, two rows numbered 1 with costs
                                    // 10000 and 5000 and considerations 0 and 2000 give column 4 a
                                    // cost of 15000 and a consideration of 2000.
                                    intCost += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                    intConsideration += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                                }
                            }

                            // Both date cells, rows 22 and 23 of the column, must parse as dates.
                            // Otherwise rows 8 and 24 of that column keep whatever they held
                            // before.
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, j].Text) && Information.IsDate(sprLTCGLand_Sheet1.Cells[23, j].Text))
                            {
                                // This branch applies when the row-22 date falls before the fixed
                                // cutoff date written here and the row-23 date falls on or after
                                // it. Only then does cost go to row 8 and consideration to row 24.
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, j].Text), Conversions.ToDate("23/07/2024")) < 0
                                    && DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, j].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[8, j].Value = intCost;
                                    sprLTCGLand_Sheet1.Cells[24, j].Value = intConsideration;
                                }
                                else
                                {
                                    // In every other case where both dates parse, only row 8 is
                                    // written, and it receives the consideration total. Row 24
                                    // keeps its previous value.
                                    sprLTCGLand_Sheet1.Cells[8, j].Value = intConsideration;
                                }
                            }
                        }

                        // The table is cleared and rebuilt from scratch, so confirming the panel
                        // twice does not duplicate rows. The stored rows always mirror the grid as
                        // it stands at this moment.
                        dtLTCG_Improve.Clear();
                        {
                            var loopTo2 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (short i = 0; i <= loopTo2; i++)
                            {
                                // Each row gets the same four stamp columns used by every case:
                                // assessee number, assessment year, the tag and the form type. The
                                // remaining Col fields vary by schedule.
                                var row = dtLTCG_Improve.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["Description"] = ITRDetailsTag;
                                // Col1 keeps the entry number that was used above to choose the
                                // land column, parsed to a number.
                                row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                                row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                // The third grid column is stored as its displayed text, while the
                                // columns on either side are parsed to numbers.
                                row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                                row["ITRType"] = "ITR-3";
                                dtLTCG_Improve.Rows.Add(row);
                            }
                        }

                        // Called only after the new cost and consideration are in the sheet, so
                        // its recalculation sees them.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // Only stores the rows. No schedule cell is written and no change handler runs for
                // this tag.
                case "ESOP":   // Sch. Cap Gains
                    {
                        dtESOP.Clear();
                        var loopTo3 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (short i = 0; i <= loopTo3; i++)
                        {
                            var row = dtESOP.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = "ITR-3";
                            dtESOP.Rows.Add(row);
                        }

                        break;
                    }

                // Spreads Section 89A amounts onto the salary sheet by row number, then stores the
                // grid rows.
                case "Sal_89A":        // Salary
                    {
                        dtSal_89A.Clear();
                        // Column 8 of every filled salary row is zeroed first. The sums below then
                        // replace earlier figures instead of adding to them.
                        var loopTo4 = System.Convert.ToInt16(sprSalary_Sheet1.NonEmptyRowCount - 1);
                        for (short i = 0; i <= loopTo4; i++)
                            sprSalary_Sheet1.Cells[i, 8].Value = 0;
                        var loopTo5 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (short i = 0; i <= loopTo5; i++)
                        {
                            var row = dtSal_89A.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // The first two columns are stored as text here. The same first column
                            // is read as a number in the matching loop below.
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = "ITR-3";
                            dtSal_89A.Rows.Add(row);
                        }

                        // Details rows link to salary rows by number: a first-cell value of n adds
                        // that row's column-2 amount to salary row n - 1. For example, details
                        // rows (1, …, 2000) and (1, …, 500) put 2500 in column 8 of salary row 0.
                        // A number with no matching salary row adds nothing.
                        var loopTo6 = System.Convert.ToInt16(sprSalary_Sheet1.NonEmptyRowCount - 1);
                        for (short i = 0; i <= loopTo6; i++)
                        {
                            var loopTo7 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (short j = 0; j <= loopTo7; j++)
                            {
                                if (i + 1 == Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value))
                                    sprSalary_Sheet1.Cells[i, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }
                        }

                        // Recalculates the salary sheet from the new column-8 figures.
                        sprSalary_Change(null, null);
                        break;
                    }

                // Stores all nine grid columns unchanged as text. Nothing is summed or written to
                // a sheet for this tag.
                case "LTCG_Land":   // Sch. Cap Gains
                    {
                        dtLTCG_Land.Clear();
                        var loopTo8 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo8; i++)
                        {
                            var row = dtLTCG_Land.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(row);
                        }

                        break;
                    }

                case "LTCG_2a":    // Sch. Cap Gains
                    {
                        // IIf evaluates both branches and returns the larger of the first grid
                        // row's two values as an object. For 5000 and 3000, cell (1, 4) gets 5000;
                        // when the two values are equal, the second one is used.
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtLTCG_2a.Clear();
                        var loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo9; i++)
                        {
                            var row = dtLTCG_2a.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // Col1 and Col2 are read from row 0 on every pass, so every stored row
                            // repeats the first grid row's values.
                            row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            row["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(row);
                        }

                        // Recalculates the long-term sheet after row 1 has been updated.
                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_2dDed":  // Sch. Cap Gns.
                    {
                        // Row 4 receives the smaller of the typed amount and row 3 of the same
                        // column, so the entry is capped at row 3. Typing 80000 against 50000
                        // stores 50000, and typing 30000 stores 30000.
                        sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_2dDed.Clear();
                        var loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo10; i++)
                        {
                            var row = dtLTCG_2dDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // Each grid line keeps its description as text and its amount as a
                            // number.
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            row["ITRType"] = "ITR-3";
                            dtLTCG_2dDed.Rows.Add(row);
                        }

                        // Unlike the LTCG_10dDed case, this case does not call sprLTCG_Change
                        // after updating row 4.
                        break;
                    }

                case "LTCG_10dDed":     // Sch Capg. Deduction 
                    {
                        // Applies the same cap rule to another pair of cells: row 60 takes the
                        // typed amount, but never more than the value in row 59.
                        sprLTCG_Sheet1.Cells[60, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value), Conversion.Val(txtITRDetails.Text));
                        dtLTCG_10dDed.Clear();
                        var loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo11; i++)
                        {
                            var row = dtLTCG_10dDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            // The amount is parsed from the cell's Text rather than its Value. Val
                            // reads the text only up to the first character it cannot treat as
                            // part of a number.
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtLTCG_10dDed.Rows.Add(row);
                        }

                        // Recalculates the long-term sheet so that cells depending on row 60 pick
                        // up the capped deduction.
                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DeemedInc":   // Sch. Cap Gns. 
                    {
                        // Row 63 takes the typed amount with no cap, and this case does not call
                        // the sheet's change handler.
                        sprLTCG_Sheet1.Cells[63, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        var loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo12; i++)
                        {
                            var row = dtLTCG_DeemedInc.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            // Col3 stores the cell's Value object as it is, without converting it
                            // to text or to a number.
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Value;
                            row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            row["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_DeemedInc.Rows.Add(row);
                        }

                        break;
                    }

                // Sums deduction amounts per land column and shows each sum on a button in row 14,
                // then stores the grid rows.
                case "LTCG_LandDed":   // Sch. Cap. Gains 
                    {
                        var loopTo13 = System.Convert.ToInt16(sprLTCGLand_Sheet1.ColumnCount - 1);
                        for (short j = 4; j <= loopTo13; j++)
                        {
                            // A new button cell type is created for each column, so each column's
                            // button can carry its own caption.
                            var dt = new ButtonCellType();
                            double intTotal = 0d;
                            var loopTo14 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            // Uses the same entry-to-column rule as the LTCG_Improve case, but
                            // sums column 2 of the matching rows.
                            for (short k = 0; k <= loopTo14; k++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, j - 3, false))
                                    intTotal += Conversion.Val(sprITRDetails_Sheet1.Cells[k, 2].Value);
                            }

                            // A zero sum shows a button captioned "Details" with value 0.
                            // Otherwise the caption is the sum as text, so 12500 shows "12500",
                            // and the cell's value holds the number itself.
                            if (intTotal == 0d)
                            {
                                dt.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[14, j].CellType = dt;
                                sprLTCGLand_Sheet1.Cells[14, j].Value = 0;
                            }
                            else
                            {
                                dt.Text = Conversions.ToString(intTotal);
                                sprLTCGLand_Sheet1.Cells[14, j].CellType = dt;
                                sprLTCGLand_Sheet1.Cells[14, j].Value = intTotal;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        var loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo15; i++)
                        {
                            var row = dtLTCG_LandDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = "ITR-3";
                            dtLTCG_LandDed.Rows.Add(row);
                        }

                        // Recalculates the land sheet after row 14 has been refreshed in every
                        // column.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // Applies the same button-caption rule to a single cell, row 50 column 4 of the
                // short-term sheet. The total comes from txtITRDetails rather than from a sum of
                // the grid.
                case "STCG_DeemedCG":     // STCG Sch Cap. Gns.
                    {
                        var dt = new ButtonCellType();
                        // Val returns 0 for empty or non-numeric text, so a blank total box also
                        // produces the "Details" button.
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            dt.Text = "Details";
                            sprSTCG_Sheet1.Cells[50, 4].CellType = dt;
                            sprSTCG_Sheet1.Cells[50, 4].Value = 0;
                        }
                        else
                        {
                            dt.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[50, 4].CellType = dt;
                            sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_DeemedCG.Clear();
                        var loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo16; i++)
                        {
                            var row = dtSTCG_DeemedCG.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // The last two grid columns are parsed from text to numbers. The first
                            // three are stored as text.
                            row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            row["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            row["ITRType"] = "ITR-3";
                            dtSTCG_DeemedCG.Rows.Add(row);
                        }

                        // No change handler runs for this tag after cell (50, 4) is set.
                        break;
                    }

                // Uses the same single-cell button rule as the previous case, targeting row 47
                // column 4 of the short-term sheet.
                case "STCG_6FDed":     // STCG Sch CapGns
                    {
                        var dt = new ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0)
                        {
                            dt.Text = "Details";
                            sprSTCG_Sheet1.Cells[47, 4].CellType = dt;
                            sprSTCG_Sheet1.Cells[47, 4].Value = 0;
                        }
                        else
                        {
                            dt.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[47, 4].CellType = dt;
                            sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        dtSTCG_6FDed.Clear();
                        var loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo17; i++)
                        {
                            var row = dtSTCG_6FDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtSTCG_6FDed.Rows.Add(row);
                        }

                        break;
                    }

                // Stores the nine grid columns as text, as in the long-term land case, with no
                // sheet update and no handler call.
                case "STCG_Land":    // STCGLand Sch Cap Gains
                    {
                        dtSTCG_Land.Clear();
                        var loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo18; i++)
                        {
                            var row = dtSTCG_Land.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            row["ITRType"] = "ITR-3";
                            dtSTCG_Land.Rows.Add(row);
                        }

                        break;
                    }

                // Short-term counterpart of the LTCG_LandDed case: per-column sums become button
                // captions in row 11 of the short-term land sheet.
                case "STCG_LandDed":    // STCGLand Sch Cap Gains
                    {
                        var loopTo19 = System.Convert.ToInt16(sprSTCGLand_Sheet1.ColumnCount - 1);
                        for (short j = 4; j <= loopTo19; j++)
                        {
                            var dt = new ButtonCellType();
                            double intTotal = 0d;
                            var loopTo20 = System.Convert.ToInt16(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (short k = 0; k <= loopTo20; k++)
                            {
                                // Here the entry number is parsed with Conversion.Val before it is
                                // compared, so the text "2" and the number 2 both select column 5.
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[k, 0].Value) == j - 3)
                                    intTotal += Conversion.Val(sprITRDetails_Sheet1.Cells[k, 2].Value);
                            }

                            if (intTotal == 0d)
                            {
                                dt.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, j].CellType = dt;
                                sprSTCGLand_Sheet1.Cells[11, j].Value = 0;
                            }
                            else
                            {
                                dt.Text = Conversions.ToString(intTotal);
                                sprSTCGLand_Sheet1.Cells[11, j].CellType = dt;
                                sprSTCGLand_Sheet1.Cells[11, j].Value = intTotal;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        var loopTo21 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo21; i++)
                        {
                            var row = dtSTCG_LandDed.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            // Col1 keeps the entry number as a number, the same value used above
                            // to choose the column.
                            row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            row["ITRType"] = "ITR-3";
                            dtSTCG_LandDed.Rows.Add(row);
                        }

                        // Recalculates the short-term land sheet once every column's row 11 has
                        // been set.
                        sprSTCGLand_Change(null, null);
                        break;
                    }

                // Applies the same maximum-of-two rule as the LTCG_2a case, this time to row 1
                // column 4 of the short-term sheet. As there, only the first grid row is read for
                // the stored values.
                case "STCG_2a":     // STCG Sch Cap Gns.
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
                        dtSTCG_2a.Clear();
                        var loopTo22 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo22; i++)
                        {
                            var row = dtSTCG_2a.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            row["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            row["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(row);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }

                // The profit-and-loss and business cases below share one shape. The typed total
                // goes into one fixed cell, the grid lines are stored as description and amount,
                // and the sheet's change handler runs.
                case "PL_TR_OOR":    // PL Sales Of Goods
                    {
                        // Row 4 of the trading sheet's column 6 takes the typed total directly,
                        // with no cap.
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        var loopTo23 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo23; i++)
                        {
                            var row = dtPL_TR_OOR.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(row);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_TR_ODE":   // Trading and direct expences of other than 44AB- PL Trading
                    {
                        // Row 25 of the trading sheet's column 6 takes the typed total.
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        var loopTo24 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo24; i++)
                        {
                            var row = dtPL_TR_ODE.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(row);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_AOI":     // Additional Onerous Income - PL Account of Profession
                    {
                        // Row 12 of the profit-and-loss sheet's column 6 takes the typed total.
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        var loopTo25 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo25; i++)
                        {
                            var row = dtPL_AOI.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthEx":  // Other Expences - PL Account of Profession 
                    {
                        // Row 82 of the profit-and-loss sheet's column 6 takes the typed total.
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        var loopTo26 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo26; i++)
                        {
                            // Lines whose amount is zero, blank or unparseable are not stored,
                            // unlike in the other cases. Only lines with a non-zero amount reach
                            // the table.
                            if (Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value) != 0)
                            {
                                var row = dtPL_OthEx.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                row["Description"] = ITRDetailsTag;
                                row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                                row["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(row);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_BadD":  // Bad Debts - PL Account of Profession 
                    {
                        // Row 83 takes the typed total. Each line stores a description and two
                        // amounts.
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        var loopTo27 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo27; i++)
                        {
                            var row = dtPL_BadD.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthBadD":   // Other Bad Debts - PL Account of Profession 
                    {
                        // Row 84 takes the typed total.
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        var loopTo28 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo28; i++)
                        {
                            var row = dtPL_OthBadD.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            // Only the tenth column is stored as a number. The other nine are kept
                            // as their displayed text.
                            row["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            row["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_44AE":  // 44AE - PL Account of Profession
                    {
                        // Row 118 of column 6 takes the typed total.
                        sprPLAccount_Sheet1.Cells[118, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        var loopTo29 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo29; i++)
                        {
                            var row = dtPL_44AE.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            // The fourth column is the only one parsed to a number. The fifth
                            // column is kept as text.
                            row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            row["ITRType"] = "ITR-3";
                            dtPL_44AE.Rows.Add(row);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "BP_Exempt":  // Exempt 
                    {
                        // Writes into column 5 of the business schedule, row 28, then stores the
                        // lines and recalculates that sheet.
                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        var loopTo30 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo30; i++)
                        {
                            var row = dtBP_Exempt.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtBP_Exempt.Rows.Add(row);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                case "BP_IncCredited":    // Income Credited - BP
                    {
                        // Unlocks the first column of the shared details grid. Nothing in this
                        // method locks it again, so the column stays editable after it returns.
                        sprITRDetails_Sheet1.Columns[0].Locked = false;

                        // Row 7 of the business schedule's column 5 takes the typed total before
                        // the lines are stored and the sheet recalculates.
                        sprSchBP_Sheet1.Cells[7, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        var loopTo31 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo31; i++)
                        {
                            var row = dtBP_IncCredited.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = ITRDetailsTag;
                            row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            row["ITRType"] = "ITR-3";
                            dtBP_IncCredited.Rows.Add(row);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }
            }
        }
    }
}
