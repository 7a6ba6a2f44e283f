/*
 * Event handlers for a tax-return entry form built on FarPoint Spread grids, kept in sync by
 * calling one another's Change handlers. The details button reads a shared detail grid, rebuilds
 * one of three DataTables chosen by ITRDetailsTag, and for two of the tags folds the amounts into
 * the LTCG land grid or the salary grid before recalculating that grid. The 112A and 115AD grids
 * work in two steps. An edit recomputes the derived columns of the edited row through
 * Cal_Capital112A or Cal_Capital115AD. A Change then totals columns 5 to 13 into text boxes and
 * writes the rounded balance into a fixed LTCG cell. Advance handlers add a row when the user
 * moves forward, and the director grid handlers resize it and record it as the active spread
 * through TPITRMod1.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Saves the detail grid's rows for the section named by ITRDetailsTag. A null tag becomes
        /// an empty string, which matches no case, so nothing is stored or recalculated.
        /// </summary>
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            // The detail grid's Change handler runs with null arguments before any of its rows are
            // read.
            sprITRDetails_Change(null, null);
            DataRow RSITRd;
            switch (ITRDetailsTag ?? "")
            {
                case "LTCG_ImproveIndex":
                    {
                        // Totals detail amounts (column 3) into row 8 of every land-grid column
                        // from 4 onward. A detail row counts for the column where its column 0
                        // equals Col - 3, so column 4 takes rows tagged 1 and column 5 takes rows
                        // tagged 2.
                        for (int Col = 4, loopTo = sprLTCGLand_Sheet1.ColumnCount - 1; Col <= loopTo; Col++)
                        {
                            double Amt = 0;
                            for (int lvlcnt = 0, loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo1; lvlcnt++)
                            {
                                // Visual Basic object equality compares the cell's value with the
                                // number Col - 3, so the tag cell must hold that number.
                                if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[lvlcnt, 0].Value, Col - 3, false)))
                                {
                                    // Conversion.Val yields 0 for empty or non-numeric cells, so a
                                    // blank amount adds nothing.
                                    Amt = Amt + Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 3].Value);
                                }
                            }

                            // The cell is overwritten even when no detail row matches, so a column
                            // with no detail entries is reset to 0.
                            sprLTCGLand_Sheet1.Cells[8, Col].Value = Amt;
                        }

                        // The table is cleared first, so it ends up holding only the grid's
                        // current rows. Each new row carries the assessee number, the AY, the tag
                        // as Description and the type "ITR-2".
                        dtLTCG_Improve.Clear();

                        for (int lvlcnt = 0, loopTo2 = sprITRDetails_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo2; lvlcnt++)
                        {
                            RSITRd = dtLTCG_Improve.NewRow();
                            RSITRd["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            RSITRd["AY"] = TPITRMod1.strAY;
                            RSITRd["Description"] = ITRDetailsTag;
                            // Col1, Col2 and Col4 are stored as numbers through Val, while Col3
                            // keeps the cell's displayed text.
                            RSITRd["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 0].Value);
                            RSITRd["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 1].Value);
                            RSITRd["Col3"] = sprITRDetails_Sheet1.Cells[lvlcnt, 2].Text;
                            RSITRd["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 3].Value);
                            RSITRd["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(RSITRd);
                        }

                        // Recalculates the land grid now that row 8 holds the new improvement
                        // totals.
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                // ESOP rows are only copied into dtESOP, with no other grid updated and no Change
                // handler called.
                case "ESOP":
                    {
                        dtESOP.Clear();

                        for (int lvlcnt = 0, loopTo3 = sprITRDetails_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo3; lvlcnt++)
                        {
                            RSITRd = dtESOP.NewRow();
                            RSITRd["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            RSITRd["AY"] = TPITRMod1.strAY;
                            RSITRd["Description"] = ITRDetailsTag;
                            RSITRd["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 0].Value);
                            RSITRd["Col2"] = sprITRDetails_Sheet1.Cells[lvlcnt, 1].Text;
                            RSITRd["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 2].Value);
                            RSITRd["ITRType"] = "ITR-2";
                            dtESOP.Rows.Add(RSITRd);
                        }

                        break;
                    }

                // Rebuilds dtSal_89A and sets salary column 8 of each salary row i to the sum of
                // detail column 2 over detail rows whose column 0 equals i + 1. For example,
                // detail rows (1, …, 500), (1, …, 300) and (2, …, 100) give 800 in salary row 0
                // and 100 in salary row 1.
                case "Sal_89A":
                    {
                        dtSal_89A.Clear();

                        // Column 8 must be zeroed first because the matching loop below adds onto
                        // whatever value is already there.
                        for (int lvlcnt = 0, loopTo4 = sprSalary_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo4; lvlcnt++)
                            sprSalary_Sheet1.Cells[lvlcnt, 8].Value = 0;
                        for (int lvlcnt = 0, loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo5; lvlcnt++)
                        {
                            RSITRd = dtSal_89A.NewRow();
                            RSITRd["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            RSITRd["AY"] = TPITRMod1.strAY;
                            RSITRd["Description"] = ITRDetailsTag;
                            // Col1 and Col2 are kept as text here, unlike the other cases, while
                            // Col3 is numeric.
                            RSITRd["Col1"] = sprITRDetails_Sheet1.Cells[lvlcnt, 0].Text;
                            RSITRd["Col2"] = sprITRDetails_Sheet1.Cells[lvlcnt, 1].Text;
                            RSITRd["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt, 2].Value);
                            RSITRd["ITRType"] = "ITR-2";
                            dtSal_89A.Rows.Add(RSITRd);
                        }

                        for (int lvlcnt = 0, loopTo6 = sprSalary_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo6; lvlcnt++)
                        {
                            for (int lvlcnt2 = 0, loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1; lvlcnt2 <= loopTo7; lvlcnt2++)
                            {
                                if (lvlcnt + 1 == Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt2, 0].Value))
                                {
                                    sprSalary_Sheet1.Cells[lvlcnt, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[lvlcnt, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[lvlcnt2, 2].Value);
                                }
                            }
                        }

                        // Recalculates the salary grid with the updated column 8 values.
                        sprSalary_Change(null, null);
                        break;
                    }
            }
        }

        /// <summary>
        /// When the event reports forward movement, the detail sheet grows by one row so the user
        /// can keep typing.
        /// </summary>
        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView argSender = sprITRDetails_Sheet1;
                argSender.RowCount = argSender.RowCount + 1;
            }
        }


        /// <summary>
        /// Enlarges the director grid while it has focus.
        /// </summary>
        private void sprDirector_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, EventArgs e)
        {
            // Shrinks the grid back when focus leaves it.
            TPITRMod1.MinimisedSprad(sprDirector);
        }

        private void sprDirector_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as TPITRMod1.activeSpread so shared code can act on it.
            TPITRMod1.activeSpread = sprDirector;
        }

        /// <summary>
        /// Same as the detail grid: moving forward adds a row to the 112A sheet.
        /// </summary>
        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView argSender = sprCG112A_Sheet1;
                argSender.RowCount = argSender.RowCount + 1;
            }
        }



        /// <summary>
        /// Rebuilds the 112A totals from scratch. The boxes are emptied first, and each loop step
        /// parses a box with Val, adds one row's cell and writes the sum back as text. Grid columns
        /// 5 to 13 map in order to the boxes, except that column 9 goes to txtFMV112A and column 10
        /// to txtFairMktValueCapAst112A.
        /// </summary>
        private void sprCG112A_Change(object sender, ChangeEventArgs e)
        {
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";

            // An emptied box parses as 0, so the first row starts each total from zero.
            for (int lvlcnt = 0, loopTo = sprCG112A_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo; lvlcnt++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 5].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 6].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 7].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 8].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 9].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 10].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 11].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 12].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[lvlcnt, 13].Value));
            }

            // Four totals are rounded to 4 decimals, and the fair-market and balance totals to
            // whole numbers. The sale-value, LTCG-before and expense totals keep their unrounded
            // sums.
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text), 4));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text), 4));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text), 4));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text), 4));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            // When the whole-number text runs 1 to 4 characters past 14, the value is re-rounded
            // to that many decimal places. For example, a 16-character text gives
            // Math.Round(value, 2), while 14 or fewer characters, or 19 or more, leave it as is.
            if (txtFairMktValueCapAst112A.Text.Length > 14 && (checked(txtFairMktValueCapAst112A.Text.Length - 14) > 0 & checked(txtFairMktValueCapAst112A.Text.Length - 14) <= 4))
            {
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text), checked(txtFairMktValueCapAst112A.Text.Length - 14)));
            }

            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            // The rounded balance goes to LTCG row 31 (13 + 18), column 4.
            sprLTCG_Sheet1.Cells[13 + 18, 4].Value = Math.Round(Conversion.Val(txtBalance112A.Text));

            // While blnLoadFormITR is true, the LTCG grid is not recalculated from here.
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
        }

        private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Recalculates the edited row's derived columns as the user types. The row index is
            // narrowed to short for the helper.
            Cal_Capital112A((short)e.Row);
        }

        /// <summary>
        /// Mirrors the 112A totals with the same column-to-box mapping. Here the sale value,
        /// expenses and balance are rounded to 4 decimals, and the LTCG-before and fair-market
        /// totals to whole numbers. No length check is applied.
        /// </summary>
        private void sprCG115AD_Change(object sender, ChangeEventArgs e)
        {
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";

            for (int lvlcnt = 0, loopTo = sprCG115AD_Sheet1.NonEmptyRowCount - 1; lvlcnt <= loopTo; lvlcnt++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 5].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 6].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 7].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 8].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 9].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 10].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 11].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 12].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[lvlcnt, 13].Value));
            }

            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text), 4));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text), 4));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text), 4));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text), 4));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text), 4));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text), 4));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 4));
            // The rounded balance goes to LTCG row 65 (47 + 18), column 4.
            sprLTCG_Sheet1.Cells[47 + 18, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));

            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Derives one 115AD row from its inputs. Column 10 is column 3 × column 9, column 8 is the
        /// smaller of columns 10 and 5, column 6 is the larger of columns 7 and 8, column 12 is
        /// column 6 + column 11, and column 13 is column 5 − column 12. Example: 100 × 50 gives
        /// sale 5000, 100 × 30 gives 3000, min 3000, with column 7 at 2000 column 6 is 3000, plus
        /// 100 gives 3100, balance 1900.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // Binary, case-sensitive comparison: only a row whose column 0 is exactly "BE" has its
            // sale value set to round(column 3 × column 4). Other rows keep the column 5 value as
            // typed.
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false)))
            {
                sprCG115AD_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value));
            }

            sprCG115AD_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value), 4);
            // If columns 10 and 5 are equal, column 10's value is taken. Interaction.IIf evaluates
            // both branches before choosing.
            sprCG115AD_Sheet1.Cells[intRow, 8].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // The late-bound call resolves to Math.Round(value, MidpointRounding.AwayFromZero), so
            // 2.5 becomes 3.
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value))), MidpointRounding.AwayFromZero }, null, null, null));
            // Columns 12 and 13 also round halves away from zero, so a result of 1899.5 becomes
            // 1900.
            sprCG115AD_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value), MidpointRounding.AwayFromZero);
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value), MidpointRounding.AwayFromZero);
        }

        /// <summary>
        /// Same row derivation as Cal_Capital115AD, with two differences: column 10 gets the
        /// length-based re-rounding, and columns 6, 12 and 13 use Math.Round's default
        /// round-half-to-even.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false)))
            {
                sprCG112A_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value));
            }

            sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value), 4);
            // When column 10's displayed text is 15 to 18 characters long, the product is
            // recomputed with that length minus 14 as the decimal count. For example, 17
            // characters gives 3 decimals.
            if (sprCG112A_Sheet1.Cells[intRow, 10].Text.Length > 14 && (checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14) > 0 & checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14) <= 4))
            {
                sprCG112A_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value), checked(sprCG112A_Sheet1.Cells[intRow, 10].Text.Length - 14));
            }
            sprCG112A_Sheet1.Cells[intRow, 8].Value = Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
            // With no MidpointRounding argument, halves go to the even neighbour: 2.5 becomes 2
            // and 3.5 becomes 4.
            sprCG112A_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value))) }, null, null, null));
            sprCG112A_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
        }


        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Recalculates the edited 115AD row as its cells change.
            Cal_Capital115AD((short)e.Row);
        }
    }
}
