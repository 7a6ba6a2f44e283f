/*
 * Event handlers for the spreadsheet grids on this form keep derived cells and summary text boxes
 * in step with what the user types. The losses grid recomputes row 19 of each column from other
 * rows, then adds row 16 of several columns into the current-year losses box. The UD, 10AA and
 * four 80G grids total their columns into text boxes after each change. Advance handlers add a row
 * when the user moves forward. The 80G edit handlers set each row's amount column to the sum of
 * the two columns before it. MouseDown handlers store the clicked grid in the shared
 * TPITRMod1.activeSpread field.
 */
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using mshtml;
using SHDocVw;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

using ElveTra;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Runs after any cell change in the losses grid and walks the columns from 2 to the last,
        /// rewriting derived cells. The switch picks which rows each column compares and combines.
        /// Afterwards the current-year total is refreshed. All reads go through Conversion.Val, so
        /// text that does not start with a number counts as 0.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short CellCount = 0;
            // CellCount is also reassigned inside the loop in the case for column 3, so the
            // columns are not all visited one after another.
            for (CellCount = 2; CellCount <= sprBfCfLosses_Sheet1.ColumnCount - 1; CellCount++)
            {
                switch (CellCount)
                {

                    case 6:
                    case 10:
                        {
                            // Columns 6 and 10 compare row 15 against row 10 rather than the row 5
                            // used by the default case.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, CellCount].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value));
                            }
                            else
                            {
                                // TotVal is how far row 10 exceeds row 15, so it is zero or more,
                                // because this branch runs only when row 15 is not the larger
                                // value.
                                double TotVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, CellCount].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value));
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, CellCount].Value) - TotVal);
                            }
                            break;
                        }
                    case 7:
                        {
                            // Column 7 compares row 16 with row 0. When row 16 is larger it writes
                            // row 20, and otherwise it writes row 19.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, CellCount].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, CellCount].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[20, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value));
                            }
                            else
                            {
                                double TotVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, CellCount].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value));
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value) - TotVal);
                            }
                            break;
                        }
                    case 8:
                    case 9:
                        {
                            // Columns 8 and 9 use row 6 as the reference row, and their arithmetic
                            // otherwise matches the default case.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, CellCount].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value));
                            }
                            else
                            {
                                double TotVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, CellCount].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value));
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value) - TotVal);
                            }
                            break;
                        }
                    case 3:
                    case 4:
                    case 5:
                        {
                            // Rows 0 to 12 of column 5 become column 3 minus column 4 before
                            // column 5 is used as the reference below; for example, 800 and 300
                            // give 500.
                            for (short CellCount1 = 0; CellCount1 <= 12; CellCount1++)
                                sprBfCfLosses_Sheet1.Cells[CellCount1, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[CellCount1, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[CellCount1, 4].Value));
                            // Setting the loop counter makes the reads below use column 5, and
                            // after the loop's increment the walk continues at column 6.
                            CellCount = 5;
                            // Row 15 of column 3 is compared with the row 5 value of column 5 just
                            // computed. The result is written to row 19 of column 3, not column 5.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, CellCount].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value));
                            }
                            else
                            {
                                double TotVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, CellCount].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value));
                                sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value) - TotVal);
                            }
                            break;
                        }
                    default:
                        {
                            // This case covers column 2 and any column beyond 10. With row14=100,
                            // row15=30, row18=10 and row5=50, row 15 is not larger, so TotVal=20
                            // and row 19 becomes 100-30+10-20=60. With row15=70 it is larger, and
                            // row 19 becomes 100-70+10=40.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, CellCount].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value));
                            }
                            else
                            {
                                double TotVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, CellCount].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value));
                                sprBfCfLosses_Sheet1.Cells[19, CellCount].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, CellCount].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, CellCount].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, CellCount].Value) - TotVal);
                            }
                            break;
                        }
                }
            }
            // Adds row 16 of columns 2, 3 and 6 to 10; columns 4, 5 and any beyond 10 are not
            // included in this total.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 10].Value));
        }

        /// <summary>
        /// Handles a move past the edge of the grid. On a forward move one blank row is appended so
        /// entry can go on, and a backward move leaves the grid unchanged.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchUD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Rebuilds seven totals from scratch after each change instead of adjusting them by the
        /// edited amount.
        /// </summary>
        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Clearing first stops old totals from being added again. Val of an empty box is 0, so
            // the first row adds onto zero. If the grid has no rows, the boxes stay blank rather
            // than showing 0.
            txtUD1.Text = "";
            txtUD2.Text = "";
            txtUD3.Text = "";
            txtUD4.Text = "";
            txtUD5.Text = "";
            txtUD6.Text = "";
            txtAdjustAccTax115BADAmt.Text = "";

            // Only rows below NonEmptyRowCount are summed. Column 2 feeds
            // txtAdjustAccTax115BADAmt, while columns 1 and 3 to 7 feed txtUD1 to txtUD6 in order.
            // Val reads text only up to the first character it cannot parse, so "1,500" adds 1.
            for (int i = 0; i < sprSchUD_Sheet1.NonEmptyRowCount; i++)
            {
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Text));
                txtAdjustAccTax115BADAmt.Text = Conversions.ToString(Conversion.Val(txtAdjustAccTax115BADAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Text));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Text));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 4].Text));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 5].Text));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 6].Text));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 7].Text));
            }
        }

        /// <summary>
        /// Stores the last clicked grid in a static field that lives outside this form. Each
        /// MouseDown handler here overwrites it with its own grid.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchUD;
        }

        /// <summary>
        /// Same row-appending behaviour as sprSchUD_Advance, applied to the 10AA grid.
        /// </summary>
        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSch10AA_Sheet1.RowCount += 1;
            }
        }

        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starting from "0" means an empty grid shows 0, unlike the UD totals. Column 1 of
            // each counted row is then added through Val.
            txtTotal10AA.Text = Conversions.ToString(0);
            for (short i = 0; i <= sprSch10AA_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                txtTotal10AA.Text = Conversions.ToString(Conversion.Val(txtTotal10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, 1].Value));
            }
        }

        private void sprSch10AA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {

            TPITRMod1.activeSpread = this.sprSch10AA;
        }

        /// <summary>
        /// Recomputes the four 80GA totals: column 6 goes to txtCashDonationA, 7 to
        /// txtOthDonationA, 8 to txtAmtDonationA and 9 to txtELgAmtDonationA.
        /// </summary>
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            for (short i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i = (short)(i + 1))
            {
                // The running total is parsed with Val, but the cell value is added as stored
                // through late-bound Visual Basic addition. The cell's runtime type therefore
                // decides how the sum is formed before it is turned back into text.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// While a row is being edited, its column 8 is set to column 6 plus column 7; for example,
        /// 2000 and 500 give 2500. This keeps the column that spr80GA_Change totals into
        /// txtAmtDonationA matched to its two parts.
        /// </summary>
        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 8].Value = (Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value));
        }

        /// <summary>
        /// Same totalling as spr80GA_Change, applied to the 80GB grid and its B text boxes, with
        /// the same column positions 6 to 9.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            for (int i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Keeps column 8 of the edited 80GB row equal to columns 6 and 7 added together.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 8].Value = (Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value));
        }

        /// <summary>
        /// Same totalling again for the 80GC grid and its C text boxes, with columns 6 to 9.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationC.Text = Conversions.ToString(0);
            this.txtELgAmtDonationC.Text = Conversions.ToString(0);
            this.txtCashDonationC.Text = Conversions.ToString(0);
            this.txtOthDonationC.Text = Conversions.ToString(0);
            for (int i = 0; i <= this.spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                this.txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                this.txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                this.txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                this.txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Keeps column 8 of the edited 80GC row equal to columns 6 and 7 added together.
        /// </summary>
        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            this.spr80GC_Sheet1.Cells[e.Row, 8].Value = (Conversion.Val(this.spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(this.spr80GC_Sheet1.Cells[e.Row, 7].Value));
        }

        /// <summary>
        /// The 80GD grid has its amount columns one place further right. Columns 7 to 10 feed the
        /// cash, other, amount and eligible totals, so changes to this grid's layout must keep this
        /// handler and spr80GD_EditChange aligned.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationD.Text = Conversions.ToString(0);
            this.txtELgAmtDonationD.Text = Conversions.ToString(0);
            this.txtCashDonationd.Text = Conversions.ToString(0);
            this.txtOthDonationD.Text = Conversions.ToString(0);
            for (int i = 0; i <= this.spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                this.txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                this.txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                this.txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                this.txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// For 80GD the row amount is column 9, set to column 7 plus column 8, matching the shifted
        /// columns that spr80GD_Change totals.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            this.spr80GD_Sheet1.Cells[e.Row, 9].Value = (Conversion.Val(this.spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(this.spr80GD_Sheet1.Cells[e.Row, 8].Value));
        }

        /// <summary>
        /// Same row-appending behaviour as sprSchUD_Advance, repeated below for the 80GB, 80GC and
        /// 80GD grids.
        /// </summary>
        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GB_Sheet1.RowCount += 1;
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GC_Sheet1.RowCount += 1;
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GD_Sheet1.RowCount += 1;
            }
        }

        private void spr80GA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GA;
        }
        /// <summary>
        /// Same active-grid bookkeeping as the other MouseDown handlers, for the sprSTCG4 grid.
        /// </summary>
        private void sprSTCG4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {

            TPITRMod1.activeSpread = this.sprSTCG4;
        }

        private void spr80GB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GB;
        }

        private void spr80GC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GC;
        }
    }
}
