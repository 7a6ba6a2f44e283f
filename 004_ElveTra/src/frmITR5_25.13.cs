/*
 * Keeps the FarPoint grids on this form and their textbox totals in step with what the user
 * enters. Change handlers rebuild derived cells and totals from scratch on every change. Advance
 * handlers grow a grid by one row when the user moves forward past its end. MouseDown handlers
 * record the pressed grid in the shared TPITRMod1.activeSpread field. In the 80G grids, EditChange
 * writes each row's sum into a total column, and the Change handler then adds that column into a
 * textbox.
 */
using System.Windows.Forms;
using System.Security.Cryptography.X509Certificates;

using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using ElveTra;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds row 20 of each column the loop visits, from column 2 onward, then the row-17
        /// total, on every change. Columns 0 and 1 are never written.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // i is a short, and the 3/4/5 case also moves it forward, so the loop does not visit
            // every column in turn.
            for (short i = 2; i <= sprBfCfLosses_Sheet1.ColumnCount - 1; i++)
            {
                switch (i)
                {
                    // Columns 8 and 9 use row 6 as the comparison row. When row 16 is at most row
                    // 6, subtracting dat (row6 - row16) collapses the result to row15 + row19 -
                    // row6. Otherwise the result is row15 - row16 + row19. Example: row15 100,
                    // row16 30, row19 10, row6 50 gives dat 20 and 100 - 30 + 10 - 20 = 60. With
                    // row16 at 80, the else branch gives 100 - 80 + 10 = 30.
                    case 8:
                    case 9:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, i].Value))
                            {
                                var dat = Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value);
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value) - dat);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value));
                            }

                            break;
                        }

                    // The loop reaches this case first at column 3, because it runs in ascending
                    // order.
                    case 3:
                    case 4:
                    case 5:
                        {
                            // Refills rows 0 to 13 of column 5 as column 3 minus column 4. This
                            // covers row 5, which is read as the comparison value below, but not
                            // row 15.
                            for (short m = 0; m <= 13; m++)
                                sprBfCfLosses_Sheet1.Cells[m, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[m, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[m, 4].Value));
                            // The loop's increment then continues at column 6, so columns 4 and 5
                            // never get their own row-20 result. From here on, i also serves as
                            // the column-5 index.
                            i = 5;
                            // Mixes columns. Rows 16 and 19 come from column 3, rows 5 and 15 from
                            // column 5, and the result goes to row 20 of column 3. When the branch
                            // is taken, the result is row15(col5) + row19(col3) - row5(col5).
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value))
                            {
                                var dat1 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value);
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 3].Value) - dat1);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, 3].Value));
                            }

                            break;
                        }

                    // Columns 6 and 10 compare row 16 with row 10.
                    case 6:
                    case 10:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, i].Value))
                            {
                                // The taken branch computes row15 - row17 + row20 - (row10 -
                                // row16). It reads row 17 and the current row 20 of the same
                                // column, so the new value depends on what row 20 held before this
                                // call. The else branch uses the common row15 - row16 + row19.
                                var modf = Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value);
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[20, i].Value) - modf);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value));
                            }

                            break;
                        }

                    // Column 7 decides by comparing row 17 with row 0, but mbv subtracts row 16
                    // from row 0. When taken, the result is row15 + row19 - row0.
                    case 7:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, i].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value))
                            {
                                var mbv = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value);
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value) - mbv);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value));
                            }

                            break;
                        }

                    // Covers column 2 and any column from 11 up. These use row 5 as the comparison
                    // row, with the same rule as columns 8 and 9.
                    default:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value))
                            {
                                var f1 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value);
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value) - f1);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[20, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, i].Value));
                            }

                            break;
                        }
                }
            }

            // Sums row 17 over columns 2, 3 and 6 to 10. Columns 4, 5 and any column past 10 are
            // left out of txtLossesOfCrYear.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 10].Value));
        }

        /// <summary>
        /// On a forward advance past the grid's edge, appends one row so entry can carry on. A
        /// backward advance changes nothing.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchUD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Clears every total to empty text first. Val reads empty text as 0, so each sum starts
        /// from 0. If the grid has no non-empty rows, the textboxes stay blank rather than showing
        /// 0.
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

            // Reads cell Text through Val, which takes only the leading number. Text with no
            // leading digits therefore adds 0 instead of failing.
            for (int i = 0; i <= (sprSchUD_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 1].Text));
                // Column 2 feeds txtAdjustAccTax115BADAmt, between the UD1 and UD2 columns.
                // Columns 3 to 7 map in order to txtUD2 through txtUD6.
                txtAdjustAccTax115BADAmt.Text = Conversions.ToString(Conversion.Val(txtAdjustAccTax115BADAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 2].Text));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 3].Text));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 4].Text));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 5].Text));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 6].Text));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[i, 7].Text));
            }
        }

        /// <summary>
        /// Stores this grid in TPITRMod1.activeSpread. Every MouseDown handler here writes the same
        /// field, so it holds whichever grid was pressed last.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }

        /// <summary>
        /// Same forward-only row growth as sprSchUD_Advance, applied to sprSch10AA.
        /// </summary>
        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSch10AA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Starts the total at "0", so an empty grid shows 0 rather than blank.
        /// </summary>
        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotal10AA.Text = Conversions.ToString(0);
            // Unlike sprSchUD_Change, this sums the cell Value of column 1, not its Text, through
            // Val.
            for (short i = 0; i <= (sprSch10AA_Sheet1.NonEmptyRowCount - 1); i++)
                txtTotal10AA.Text = Conversions.ToString(Conversion.Val(txtTotal10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, 1].Value));
        }

        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }

        /// <summary>
        /// Resets the four donation totals to "0" through one reused local, then re-adds every row
        /// from 0 to NonEmptyRowCount - 1.
        /// </summary>
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var _with251 = txtAmtDonationA;
            _with251.Text = Conversions.ToString(0);
            _with251 = txtELgAmtDonationA;
            _with251.Text = Conversions.ToString(0);
            _with251 = txtCashDonationA;
            _with251.Text = Conversions.ToString(0);
            _with251 = txtOthDonationA;
            _with251.Text = Conversions.ToString(0);
            // Columns 6, 7, 8 and 9 feed the cash, other, amount and eligible-amount totals
            // respectively.
            for (short i = 0; i <= (spr80GA_Sheet1.NonEmptyRowCount - 1); i++)
            {
                // The running total is read back through Val, but the raw cell Value goes to
                // Operators.AddObject without Val. The addition therefore follows Visual Basic
                // late-bound rules for whatever type the cell holds.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Keeps column 8 of the edited row equal to column 6 plus column 7. spr80GA_Change adds
        /// that column into txtAmtDonationA. Example: cash 500 and other 250 give 750 in column 8.
        /// </summary>
        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same column layout and totals as spr80GA_Change, applied to the B grid and its four
        /// textboxes.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var _with252 = txtAmtDonationB;
            _with252.Text = Conversions.ToString(0);
            _with252 = txtELgAmtDonationB;
            _with252.Text = Conversions.ToString(0);
            _with252 = txtCashDonationB;
            _with252.Text = Conversions.ToString(0);
            _with252 = txtOthDonationB;
            _with252.Text = Conversions.ToString(0);
            for (short i = 0; i <= (spr80GB_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Keeps column 8 as column 6 plus column 7 for the edited row of the B grid.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same column layout and totals as spr80GA_Change, applied to the C grid.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var _with253 = txtAmtDonationC;
            _with253.Text = Conversions.ToString(0);
            _with253 = txtELgAmtDonationC;
            _with253.Text = Conversions.ToString(0);
            _with253 = txtCashDonationC;
            _with253.Text = Conversions.ToString(0);
            _with253 = txtOthDonationC;
            _with253.Text = Conversions.ToString(0);
            for (short i = 0; i <= (spr80GC_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Keeps column 8 as column 6 plus column 7 for the edited row of the C grid.
        /// </summary>
        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// In the D grid each column sits one further right: 7 cash, 8 other, 9 amount, 10
        /// eligible. The cash total goes to txtCashDonationd.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var _with254 = txtAmtDonationD;
            _with254.Text = Conversions.ToString(0);
            _with254 = txtELgAmtDonationD;
            _with254.Text = Conversions.ToString(0);
            _with254 = txtCashDonationd;
            _with254.Text = Conversions.ToString(0);
            _with254 = txtOthDonationD;
            _with254.Text = Conversions.ToString(0);
            // Like the other 80G grids, each row's Value is added with AddObject, so the row sums
            // follow the cell types.
            for (short i = 0; i <= (spr80GD_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// For the D grid the derived total is column 9, built from columns 7 and 8, matching the
        /// shifted layout its Change handler reads.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Each 80G grid grows on its own forward advance, without affecting the other grids' row
        /// counts.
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

        /// <summary>
        /// Records spr80GA as the last-pressed grid in the shared field.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        /// <summary>
        /// sprSTCG4 records itself in the same shared field as the schedule and 80G grids.
        /// </summary>
        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        /// <summary>
        /// Records spr80GB as the last-pressed grid.
        /// </summary>
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        /// <summary>
        /// Records spr80GC as the last-pressed grid.
        /// </summary>
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }
    }
}
