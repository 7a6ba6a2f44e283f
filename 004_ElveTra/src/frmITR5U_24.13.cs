/*
 * Recalculates figures on the form's spreadsheet grids whenever their cells change. The losses
 * grid is reworked column by column into row 19 results plus a current-year total, and the UD,
 * 10AA and four 80G schedule grids are summed row by row into text boxes. Each schedule grid gains
 * one row when its Advance event reports forward movement. A mouse press on some grids stores that
 * grid in the shared TPITRMod1.activeSpread field. Every Change handler clears its outputs before
 * summing, so totals are rebuilt from the current cells rather than adjusted.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Rebuilds row 19 of the losses grid for each column from column 2 onward, then totals row
        /// 16 into txtLossesOfCrYear. Cells are read through Conversion.Val, so text that does not
        /// start with a number counts as 0.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short Col;
            // The upper bound is fixed before the loop, so the handler does not adjust to columns
            // added while it runs. Columns 0 and 1 are never recalculated. If the sheet has three
            // or fewer columns, the loop ends early or is skipped, but the row 16 total below
            // still runs.
            var loopTo = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1);
            for (Col = 2;Col <= loopTo;Col += 1)
            {
                // Columns differ mainly in which row serves as the cap that row 15 is compared
                // against. Columns 6 and 10 use row 10, columns 8 and 9 use row 6, and column 2,
                // column 3 and any column past 10 use row 5.
                if (Col is (int)6 or (int)10)
                {
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, Col].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value));
                    }
                    else
                    {
                        // tmpVal is the headroom left under the row 10 cap, and it is subtracted
                        // from the result below.
                        double tmpVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value);
                        sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[19, Col].Value) - tmpVal);
                    }
                }
                else if (Col is (int)7)
                {
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, Col].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, Col].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[20, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value));
                    }
                    else
                    {
                        // Headroom for column 7, measured against row 0.
                        double tmpVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value);
                        sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value) - tmpVal);
                    }
                }
                else if (Col is (int)8 or (int)9)
                {
                    // Columns 8 and 9 follow the general pattern traced at the fallback branch,
                    // using row 6 as the cap.
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, Col].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value));
                    }
                    else
                    {
                        // Headroom under the row 6 cap, which lowers the row 19 result by that
                        // amount.
                        double tmpVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[6, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value);
                        sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value) - tmpVal);
                    }
                }
                else if (Col is (int)3 or (int)4 or (int)5)
                {
                    // Column 5 is first rebuilt as column 3 minus column 4 for rows 0 to 12. For
                    // example, 500 in column 3 and 120 in column 4 gives 380 in column 5. The cap
                    // and row 14 are then read from that derived column.
                    short Row;
                    var loopTo1 = (short)12;
                    for (Row = 0;Row <= loopTo1;Row += 1)
                        sprBfCfLosses_Sheet1.Cells[Row, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[Row, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[Row, 4].Value));
                    // Setting Col to 5 makes the loop's increment continue at column 6. Column 3
                    // is therefore the only one of 3, 4 and 5 actually visited, and columns 4 and
                    // 5 never reach the other branches. The result is written into column 3, not
                    // column 5.
                    Col = 5;
                    // The comparison uses column 3's row 15 against the freshly derived row 5 of
                    // column 5.
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, Col].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value));
                    }
                    else
                    {
                        // Headroom is the derived column 5 cap minus column 3's row 15.
                        double tmpVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value);
                        sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value) - tmpVal);
                    }
                }
                else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, Col].Value))
                {
                    sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value));
                }
                else
                {
                    // Otherwise the headroom is subtracted as well. With row 15 = 30 and a cap of
                    // 50, tmpVal is 20, and row 19 = 100 − 30 + 10 − 20 = 60.
                    double tmpVal = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value);
                    sprBfCfLosses_Sheet1.Cells[19, Col].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, Col].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, Col].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, Col].Value) - tmpVal);
                }
            }

            // Sums row 16 across columns 2, 3, 6, 7, 8, 9 and 10. Columns 4 and 5 are left out of
            // this total.
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 10].Value));
        }

        /// <summary>
        /// Adds one row to the UD grid when the Advance event reports forward movement, so there is
        /// always room for another entry. Backward movement leaves the row count unchanged.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = sprSchUD_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }

        /// <summary>
        /// Totals six UD amount columns into txtUD1 to txtUD6 and the AmtUD column into
        /// txtAdjustAccTax115BADAmt. Each text box serves as its own running accumulator.
        /// </summary>
        private void sprSchUD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {

            // The boxes are blanked rather than set to 0. Val of an empty string is 0, so the
            // first addition starts from zero. When the grid has no non-empty rows, the loop is
            // skipped and the boxes stay blank.
            txtUD1.Text = "";
            txtUD2.Text = "";
            txtUD3.Text = "";
            txtUD4.Text = "";
            txtUD5.Text = "";
            txtUD6.Text = "";
            txtAdjustAccTax115BADAmt.Text = "";
            // Rows 0 through NonEmptyRowCount − 1 are read. A blank row placed before that count
            // still adds 0 to each total.
            int sprSchUDN = sprSchUD_Sheet1.NonEmptyRowCount - 1;
            for (int iSchUD = 0; iSchUD <= sprSchUDN; iSchUD++)
            {
                // Each step parses the box's current text, adds the cell's text, and writes the
                // sum back, so the totals round-trip through strings on every row.
                txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.Amt115BADAC].Text));
                txtAdjustAccTax115BADAmt.Text = Conversions.ToString(Conversion.Val(txtAdjustAccTax115BADAmt.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUD].Text));
                txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUDRfnd].Text));
                txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUDRfndInt].Text));
                txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUDTaxPaid].Text));
                txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUDTaxPaidInt].Text));
                txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(sprSchUD_Sheet1.Cells[iSchUD, (int)TPITRMod1.UD.AmtUDTaxPaidSurCg].Text));
            }
        }

        /// <summary>
        /// Records this grid as the active spread in the shared module field. Any code that later
        /// acts on TPITRMod1.activeSpread will target the grid the user last pressed.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }

        /// <summary>
        /// Same row-growth behaviour as the UD grid, applied to the 10AA schedule.
        /// </summary>
        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = sprSch10AA_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }


        /// <summary>
        /// Totals the NewEmpAmt column of the 10AA grid into txtTotal10AA. The box starts at "0",
        /// so an empty grid shows 0 rather than blank. The cell Value, not its Text, is read here.
        /// </summary>
        private void sprSch10AA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotal10AA.Text = Conversions.ToString(0);
            int iTemp = sprSch10AA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= iTemp; i++)
                txtTotal10AA.Text = Conversions.ToString(Conversion.Val(txtTotal10AA.Text) + Conversion.Val(sprSch10AA_Sheet1.Cells[i, (int)TPITRMod1.Schedule10AA.NewEmpAmt].Value));
        }
        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }

        /// <summary>
        /// Totals four columns of the first 80G grid into the "A" text boxes. This includes the
        /// eligibleDonation column that spr80GA_EditChange keeps equal to cash plus other for each
        /// edited row.
        /// </summary>
        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i, iTemp;
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            iTemp = spr80GA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= iTemp; i++)
            {

                // Operators.AddObject performs Visual Basic late-bound addition of the parsed
                // running total and the raw cell Value. The cell is not passed through Val first.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, (int)TPITRMod1.c80G.cashDoneByAssesse].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, (int)TPITRMod1.c80G.othDonationOtherMOP].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation50].Value));

            }
        }


        /// <summary>
        /// While a row of the first 80G grid is being edited, its eligibleDonation cell is set to
        /// cash plus other payment-mode donations. For example, 2000 and 3000 give 5000. The Change
        /// handler then totals that column along with the others.
        /// </summary>
        private void spr80GA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.eligibleDonation].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.cashDoneByAssesse].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.othDonationOtherMOP].Value);
        }

        /// <summary>
        /// Same totalling as the A grid, applied to the second 80G grid and its "B" boxes.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i, iTemp;
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            iTemp = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= iTemp; i++)
            {

                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, (int)TPITRMod1.c80G.cashDoneByAssesse].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, (int)TPITRMod1.c80G.othDonationOtherMOP].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation50].Value));

            }
        }

        /// <summary>
        /// Keeps eligibleDonation equal to cash plus other for the row being edited in the second
        /// 80G grid.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.eligibleDonation].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.cashDoneByAssesse].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.othDonationOtherMOP].Value);
        }
        
        /// <summary>
        /// Same totalling for the third 80G grid into the "C" boxes.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i, iTemp;
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            iTemp = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= iTemp; i++)
            {

                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, (int)TPITRMod1.c80G.cashDoneByAssesse].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, (int)TPITRMod1.c80G.othDonationOtherMOP].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, (int)TPITRMod1.c80G.eligibleDonation50].Value));

            }
        }

        /// <summary>
        /// Per-row cash plus other sum for the third 80G grid.
        /// </summary>
        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.eligibleDonation].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.cashDoneByAssesse].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, (int)TPITRMod1.c80G.othDonationOtherMOP].Value);
        }

        /// <summary>
        /// Totals the fourth 80G grid using literal column positions 7 to 10 rather than the c80G
        /// names. Column 7 feeds the cash box, 8 the other box, 9 the amount box and 10 the
        /// eligible box.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i, iTemp;
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            iTemp = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= iTemp; i++)
            {

                // Columns 7 and 8 are the two inputs that spr80GD_EditChange adds into column 9.
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));

            }
        }

        /// <summary>
        /// Sets column 9 of the edited row to column 7 plus column 8. For example, 700 and 300 give
        /// 1000, which the Change handler then adds to txtAmtDonationD.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }
        /// <summary>
        /// Each 80G grid grows by one row on forward advance, the same way as the schedule grids
        /// above.
        /// </summary>
        private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = spr80GA_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }

        private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = spr80GB_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }

        private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = spr80GC_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }

        private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var argobjScheduleRow = spr80GD_Sheet1;
                argobjScheduleRow.RowCount = argobjScheduleRow.RowCount + 1;
            }
        }

        /// <summary>
        /// The remaining handlers record the pressed grid as the active spread. This includes
        /// sprSTCG4, which has no other handler here.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }
    }
}
