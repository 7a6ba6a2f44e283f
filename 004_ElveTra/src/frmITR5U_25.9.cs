/*
 * Event handlers for the form's FarPoint Spread grids keep derived cells and summary text boxes in
 * step with what the user types. The schedule and donation Change handlers rebuild their totals
 * from scratch by resetting the target boxes and re-summing the sheet's columns, so a total never
 * depends on its earlier value. The carry-forward losses handler instead rewrites row 20 of each
 * column from other rows of the same sheet. Advance handlers grow a sheet by one row when the user
 * moves forward past its end, and MouseDown handlers store the clicked grid in the shared
 * TPITRMod1.activeSpread field, which the latest click overwrites.
 */
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rewrites row 20 of each column from 2 through the last one as row 15 minus row 16 plus
        /// row 19, and in most columns also subtracts a threshold row minus row 16 when row 16 does
        /// not exceed that threshold. That second form equals row 15 plus row 19 minus the
        /// threshold. For example, with row 15 = 100, row 16 = 30, row 19 = 10 and threshold 50, 30
        /// is not above 50, so row 20 = 100 - 30 + 10 - (50 - 30) = 60; with row 16 = 70 it becomes
        /// 100 - 70 + 10 = 40.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // this controls Summary For Carry Forward of Losses
            short numColTot = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1);
            // The loop starts at column 2, so columns 0 and 1 are never written. The column count
            // is read on every call, so columns beyond 10 fall to the default case.
            for (int j = 2, loopTo = numColTot; j <= loopTo; j++)
            {
                switch (j)
                {
                    // Columns 6 and 10 use row 10 of the same column as the threshold.
                    case 6:
                    case 10:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, j].Value))
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value));
                            else
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value)));

                            break;
                        }

                    // Column 7 picks its branch by comparing row 17, not row 16, with row 0, while
                    // the subtraction itself still uses row 0 minus row 16.
                    case 7:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, j].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, j].Value))
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value));
                            else
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value)));

                            break;
                        }

                    // Columns 8 and 9 use row 6 as the threshold.
                    case 8:
                    case 9:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, j].Value))
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value));
                            else
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value)));

                            break;
                        }

                    // The loop reaches column 3 before 4 or 5, so this branch runs once per call
                    // and covers columns 3 to 5 together.
                    case 3:
                    case 4:
                    case 5:
                        {
                            // Fills rows 0 to 13 of column 5 with column 3 minus column 4, so 80
                            // and 20 give 60. This runs before row 5 of column 5 is read as the
                            // threshold below.
                            for (short r = 0; r <= 13; r++)
                                sprBfCfLosses_Sheet1.Cells[r, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[r, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[r, 4].Value));
                            // Moving j to 5 makes the loop continue at column 6, so columns 4 and
                            // 5 never enter the switch on their own and their row 20 is not
                            // written.
                            j = 5;
                            // The result goes into row 20 of column 3, but the threshold (row 5)
                            // and the starting figure (row 15) come from column 5. Row 5 was just
                            // refreshed above; row 15 lies outside rows 0 to 13 and is read as it
                            // stands.
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, j].Value))
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 3].Value));
                            else
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 3].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value)));
                            break;
                        }

                    // Column 2, and any column past 10, uses row 5 as the threshold.
                    default:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, j].Value))
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value));
                            else
                                sprBfCfLosses_Sheet1.Cells[20, j].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, j].Value) - (Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, j].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, j].Value)));
                            break;
                        }
                }
            }

            // Sums row 17 of columns 2, 3 and 6 to 10 into the current-year losses box; columns 4
            // and 5 are left out of this sum.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 10].Value));
        }

        /// <summary>
        /// When the Advance event reports forward movement (AdvanceNext), appends one empty row so
        /// entry can go on; backward movement leaves the sheet unchanged.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchUD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Clears all seven total boxes, then re-adds every row below NonEmptyRowCount, so the
        /// totals reflect the whole sheet and not just the edited cell. Clearing to an empty string
        /// works as a reset because Val reads an empty string as zero.
        /// </summary>
        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtUD1.Text = "";
            txtUD2.Text = "";
            txtUD3.Text = "";
            txtUD4.Text = "";
            txtUD5.Text = "";
            txtUD6.Text = "";
            txtAdjustAccTax115BADAmt.Text = "";
            // The row bound is computed once, before the loop starts.
            int loopTo = sprSchUD_Sheet1.NonEmptyRowCount - 1;
            for (int j = 0; j <= loopTo; j++)
            {
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 1].Text));
                // Column 2 feeds txtAdjustAccTax115BADAmt, so txtUD1 takes column 1 while txtUD2
                // to txtUD6 take columns 3 to 7. These totals read each cell's Text, not its
                // Value.
                txtAdjustAccTax115BADAmt.Text = Conversions.ToString(Conversion.Val(txtAdjustAccTax115BADAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 2].Text));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 3].Text));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 4].Text));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 5].Text));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 6].Text));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[j, 7].Text));
            }
        }

        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread. Every MouseDown handler here
        /// writes the same field, so it holds whichever grid was clicked last.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }

        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSch10AA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Rebuilds txtTotal10AA as the sum of column 1 over the non-empty rows, starting from "0";
        /// for example, rows holding 1000 and 250 give 1250.
        /// </summary>
        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotal10AA.Text = Conversions.ToString(0);
            short loopTo = (short)(sprSch10AA_Sheet1.NonEmptyRowCount - 1);
            for (short j = 0; j <= loopTo; j++)
                txtTotal10AA.Text = Conversions.ToString(Conversion.Val(txtTotal10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[j, 1].Value));
        }

        private void sprSch10AA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }

        /// <summary>
        /// Resets the four donation totals to "0", then adds each row's columns 6, 7, 8 and 9 into
        /// the cash, other, amount and eligible boxes. The running total passes through Val, but
        /// each cell value is handed to Operators.AddObject as is, so late-bound VB addition
        /// decides how the cell's type combines with the number.
        /// </summary>
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (short r = 0; r <= loopTo; r++)
            {
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[r, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[r, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[r, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[r, 9].Value));
            }
        }

        /// <summary>
        /// While a row is being edited, keeps column 8 equal to column 6 plus column 7; for
        /// example, 500 cash and 1500 other give 2000. Column 8 is the one the Change handler sums
        /// into txtAmtDonationA.
        /// </summary>
        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same totalling as sheet A, written to the B boxes.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            int loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int r = 0; r <= loopTo; r++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[r, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[r, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[r, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[r, 9].Value));
            }
        }

        /// <summary>
        /// Same rule as sheet A: column 8 is column 6 plus column 7 for the edited row.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same totalling as sheet A, written to the C boxes.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            int loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int r = 0; r <= loopTo; r++)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[r, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[r, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[r, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[r, 9].Value));
            }
        }

        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Works like sheets A to C but one column further right: columns 7 to 10 feed the cash,
        /// other, amount and eligible totals.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            int loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int r = 0; r <= loopTo; r++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[r, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[r, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[r, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[r, 10].Value));
            }
        }

        /// <summary>
        /// Keeps column 9 equal to column 7 plus column 8, the same rule as the other donation
        /// sheets shifted one column to the right.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Each donation sheet's Advance handler appends one row to that sheet on forward movement,
        /// as the UD schedule does.
        /// </summary>
        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GB_Sheet1.RowCount += 1;
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GC_Sheet1.RowCount += 1;
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GD_Sheet1.RowCount += 1;
            }
        }

        private void spr80GA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        /// <summary>
        /// Same shared-field update, for the STCG4 grid.
        /// </summary>
        private void sprSTCG4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }
        private void spr80GB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }
    }
}
