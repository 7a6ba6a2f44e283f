/*
 * Event handlers for a form's FarPoint spreadsheets. Change handlers recompute derived cells and
 * write column or row totals into text boxes, parsing every operand with Conversion.Val so blank
 * or non-numeric text counts as zero. EditChange handlers fill a per-row sum while the user is
 * still typing, and the Change handlers later add that column into a total. Advance handlers add a
 * row so entry can continue past the end. MouseDown handlers record the clicked grid in the shared
 * static TPITRMod1.activeSpread, which other code reads.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using BriteRex;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Recomputes row 21 for every column from 2 to the last, then totals row 18 into
        /// txtLossesOfCrYear. For each column the result is row16 + row20 minus the larger of row17
        /// and a per-column cap row. The switch only picks which row is the cap.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
        {
            // Last column index, e.g. ColumnCount 12 gives 11. The checked short conversion throws
            // OverflowException if the count exceeds the short range.
            short num = Convert.ToInt16(this.sprBfCfLosses_Sheet1.ColumnCount - 1);
            for (short num2 = 2; num2 <= num; num2 = checked((short)(num2 + 1)))
            {
                switch (num2)
                {
                    case 6:
                    case 11:
                        // Columns 6 and 11 use row 12 as the cap. If row17 exceeds it, only row17
                        // is subtracted.
                        if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[12, (int)num2].Value))
                        {
                            this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value));
                            continue;
                        }
                        // Gap between the cap and row17. Subtracting it after row17 leaves row16 -
                        // row12 + row20. For example, row12=100, row17=40, row16=500 and row20=10
                        // give 500 - 40 + 10 - 60 = 410.
                        double num4 = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[12, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value);
                        this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value) - num4);
                        continue;
                    // Column 7 is the only column whose cap is row 0.
                    case 7:
                        if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[0, (int)num2].Value))
                        {
                            this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value));
                            continue;
                        }
                        double num6 = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[0, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value);
                        this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value) - num6);
                        continue;
                    // Columns 8 and 9 use row 8 as the cap, the same rule as the fall-through code
                    // below the switch.
                    case 8:
                    case 9:
                        if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value))
                        {
                            this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value));
                            continue;
                        }
                        double num5 = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value);
                        this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value) - num5);
                        continue;
                    // The loop reaches this case first at column 3, since column 2 goes to the
                    // default path.
                    case 3:
                    case 4:
                    case 5:
                        // Before the cap test, rows 0 through 15 of column 5 are rebuilt as
                        // column3 - column4. Row 8 of column 5, used just below, is fresh before
                        // it is read.
                        short num7 = 0;
                        do
                        {
                            this.sprBfCfLosses_Sheet1.Cells[(int)num7, 5].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[(int)num7, 3].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[(int)num7, 4].Value));
                            checked { num7 += 1; }
                        }
                        while (num7 <= 15);
                        // Leaving num2 at 5 makes the loop's increment go straight to column 6.
                        // Columns 4 and 5 never get their own row 21 from this method.
                        num2 = 5;
                        // This mixes columns: row17 and row20 come from column 3, while the cap
                        // (row 8) and row16 come from column 5. The result goes to row 21 of
                        // column 3.
                        if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value))
                        {
                            this.sprBfCfLosses_Sheet1.Cells[21, 3].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, 3].Value));
                            continue;
                        }
                        // Same max-subtraction as the other cases. For example, column-5 row8=300
                        // and column-3 row17=120 give num8=180. The net effect is that 300 is
                        // subtracted.
                        double num8 = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value);
                        this.sprBfCfLosses_Sheet1.Cells[21, 3].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, 3].Value) - num8);
                        continue;
                }
                // Default path for column 2, column 10 and any column past 11. It caps with row 8
                // of the same column.
                if (Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) > Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value))
                {
                    this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value));
                }
                else
                {
                    double num9 = Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[8, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value);
                    this.sprBfCfLosses_Sheet1.Cells[21, (int)num2].Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[16, (int)num2].Value) - Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[17, (int)num2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[20, (int)num2].Value) - num9);
                }
            }
            // Sums row 18 of columns 2, 3 and 6 through 10. This method does not write row 18, and
            // columns 4, 5 and 11 are left out.
            this.txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 2].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 3].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 6].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 7].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 8].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 9].Value) + Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[18, 10].Value));
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell. One blank row is
        /// appended so entry can keep going without a fixed row limit.
        /// </summary>
        private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprSchUD_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds seven totals from columns 1 through 7 of the filled rows. Each running total
        /// lives only in its text box and is re-parsed with Val on every step.
        /// </summary>
        private void sprSchUD_Change(object sender, ChangeEventArgs e)
        {
            // The boxes are cleared first so each change gives a fresh sum, not one stacked on the
            // previous totals. With no filled rows the loop does not run and the boxes stay empty.
            this.txtUD1.Text = "";
            this.txtUD2.Text = "";
            this.txtUD3.Text = "";
            this.txtUD4.Text = "";
            this.txtUD5.Text = "";
            this.txtUD6.Text = "";
            this.txtAdjustAccTax115BADAmt.Text = "";
            // NonEmptyRowCount - 1 is the last row index scanned. It is -1 for an empty sheet,
            // which skips the loop.
            int num = checked(this.sprSchUD_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                this.txtUD1.Text = Conversions.ToString(Conversion.Val(this.txtUD1.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 1].Text));
                // Column 2 feeds txtAdjustAccTax115BADAmt, not a txtUD box. The txtUD boxes take
                // columns 1 and 3 through 7.
                this.txtAdjustAccTax115BADAmt.Text = Conversions.ToString(Conversion.Val(this.txtAdjustAccTax115BADAmt.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 2].Text));
                this.txtUD2.Text = Conversions.ToString(Conversion.Val(this.txtUD2.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 3].Text));
                this.txtUD3.Text = Conversions.ToString(Conversion.Val(this.txtUD3.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 4].Text));
                this.txtUD4.Text = Conversions.ToString(Conversion.Val(this.txtUD4.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 5].Text));
                this.txtUD5.Text = Conversions.ToString(Conversion.Val(this.txtUD5.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 6].Text));
                this.txtUD6.Text = Conversions.ToString(Conversion.Val(this.txtUD6.Text) + Conversion.Val(this.sprSchUD_Sheet1.Cells[num2, 7].Text));
                checked { num2++; }
            }
        }

        /// <summary>
        /// The shared static field is overwritten with this grid. Whatever code acts on the active
        /// spread then targets the grid last clicked.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchUD;
        }

        /// <summary>
        /// Same row-append behaviour as the other Advance handlers, here for the 10AA grid.
        /// </summary>
        private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprSch10AA_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Sums column 1 of the filled rows into txtTotal10AA.
        /// </summary>
        private void sprSch10AA_Change(object sender, ChangeEventArgs e)
        {
            // Val("0").ToString() yields "0", so the total starts as a visible zero, unlike the
            // empty reset in sprSchUD_Change.
            this.txtTotal10AA.Text = Conversion.Val("0").ToString();
            // A short counter is used. NonEmptyRowCount above 32768 makes the checked cast throw
            // OverflowException before any summing.
            short num = checked((short)(this.sprSch10AA_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while ((int)num2 <= (int)num)
            {
                this.txtTotal10AA.Text = Conversions.ToString(Conversion.Val(this.txtTotal10AA.Text) + Conversion.Val(this.sprSch10AA_Sheet1.Cells[(int)num2, 1].Value));
                checked { num2 += 1; }
            }
        }

        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSch10AA;
        }

        /// <summary>
        /// Resets the four donation totals to "0", then adds columns 6, 7, 8 and 9 of each filled
        /// row into the cash, other, amount and eligible boxes. Column 8 is kept up to date per row
        /// by spr80GA_EditChange.
        /// </summary>
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationA.Text = Conversion.Val("0").ToString();
            this.txtELgAmtDonationA.Text = Conversion.Val("0").ToString();
            this.txtCashDonationA.Text = Conversion.Val("0").ToString();
            this.txtOthDonationA.Text = Conversion.Val("0").ToString();
            short num = checked((short)(this.spr80GA_Sheet1.NonEmptyRowCount - 1));
            short num2 = 0;
            while ((int)num2 <= (int)num)
            {
                // Unlike the Val-based sums above, the raw cell Value goes to Operators.AddObject.
                // Its conversion follows Visual Basic late-bound addition rules rather than Val
                // parsing.
                this.txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationA.Text), this.spr80GA_Sheet1.Cells[(int)num2, 6].Value));
                this.txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationA.Text), this.spr80GA_Sheet1.Cells[(int)num2, 7].Value));
                this.txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationA.Text), this.spr80GA_Sheet1.Cells[(int)num2, 8].Value));
                this.txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationA.Text), this.spr80GA_Sheet1.Cells[(int)num2, 9].Value));
                checked { num2 += 1; }
            }
        }

        /// <summary>
        /// Runs on each edit keystroke for the edited row. It sets column 8 to Val(column 6) +
        /// Val(column 7); for example, 1000 and 250 give 1250, which spr80GA_Change then adds into
        /// txtAmtDonationA.
        /// </summary>
        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.spr80GA_Sheet1.Cells[e.Row, 8].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[e.Row, 7].Value)));
        }

        /// <summary>
        /// Same four totals as spr80GA_Change, over columns 6 to 9 of the 80GB grid. It uses an int
        /// counter, so there is no short overflow limit.
        /// </summary>
        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationB.Text = Conversion.Val("0").ToString();
            this.txtELgAmtDonationB.Text = Conversion.Val("0").ToString();
            this.txtCashDonationB.Text = Conversion.Val("0").ToString();
            this.txtOthDonationB.Text = Conversion.Val("0").ToString();
            int num = checked(this.spr80GB_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                this.txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationB.Text), this.spr80GB_Sheet1.Cells[num2, 6].Value));
                this.txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationB.Text), this.spr80GB_Sheet1.Cells[num2, 7].Value));
                this.txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationB.Text), this.spr80GB_Sheet1.Cells[num2, 8].Value));
                this.txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationB.Text), this.spr80GB_Sheet1.Cells[num2, 9].Value));
                checked { num2++; }
            }
        }

        /// <summary>
        /// Keeps column 8 of the edited 80GB row equal to the sum of columns 6 and 7.
        /// </summary>
        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.spr80GB_Sheet1.Cells[e.Row, 8].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GB_Sheet1.Cells[e.Row, 7].Value)));
        }

        /// <summary>
        /// Same totalling as spr80GB_Change for the 80GC grid and its own four text boxes.
        /// </summary>
        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationC.Text = Conversion.Val("0").ToString();
            this.txtELgAmtDonationC.Text = Conversion.Val("0").ToString();
            this.txtCashDonationC.Text = Conversion.Val("0").ToString();
            this.txtOthDonationC.Text = Conversion.Val("0").ToString();
            int num = checked(this.spr80GC_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                this.txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationC.Text), this.spr80GC_Sheet1.Cells[num2, 6].Value));
                this.txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationC.Text), this.spr80GC_Sheet1.Cells[num2, 7].Value));
                this.txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationC.Text), this.spr80GC_Sheet1.Cells[num2, 8].Value));
                this.txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationC.Text), this.spr80GC_Sheet1.Cells[num2, 9].Value));
                checked { num2++; }
            }
        }

        /// <summary>
        /// Per-row sum for 80GC. Column 8 becomes Val(column 6) + Val(column 7).
        /// </summary>
        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.spr80GC_Sheet1.Cells[e.Row, 8].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GC_Sheet1.Cells[e.Row, 7].Value)));
        }

        /// <summary>
        /// The 80GD grid is shifted one column right. Cash, other, amount and eligible come from
        /// columns 7, 8, 9 and 10, and the cash total goes to txtCashDonationd.
        /// </summary>
        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationD.Text = Conversion.Val("0").ToString();
            this.txtELgAmtDonationD.Text = Conversion.Val("0").ToString();
            this.txtCashDonationd.Text = Conversion.Val("0").ToString();
            this.txtOthDonationD.Text = Conversion.Val("0").ToString();
            int num = checked(this.spr80GD_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (num2 <= num)
            {
                this.txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationd.Text), this.spr80GD_Sheet1.Cells[num2, 7].Value));
                this.txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationD.Text), this.spr80GD_Sheet1.Cells[num2, 8].Value));
                this.txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationD.Text), this.spr80GD_Sheet1.Cells[num2, 9].Value));
                this.txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationD.Text), this.spr80GD_Sheet1.Cells[num2, 10].Value));
                checked { num2++; }
            }
        }

        /// <summary>
        /// Matches the shifted layout: column 9 is set to Val(column 7) + Val(column 8), and
        /// spr80GD_Change then sums it into txtAmtDonationD.
        /// </summary>
        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            this.spr80GD_Sheet1.Cells[e.Row, 9].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GD_Sheet1.Cells[e.Row, 8].Value)));
        }

        /// <summary>
        /// Appends a row to the 80GA grid when the user advances past its end.
        /// </summary>
        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.spr80GA_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Appends a row to the 80GB grid when the user advances past its end.
        /// </summary>
        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.spr80GB_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Appends a row to the 80GC grid when the user advances past its end.
        /// </summary>
        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.spr80GC_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Appends a row to the 80GD grid when the user advances past its end.
        /// </summary>
        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.spr80GD_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Marks the 80GA grid as the active spread on mouse down.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GA;
        }

        /// <summary>
        /// sprSTCG4 takes part in the same active-spread tracking, though none of its other events
        /// are handled here.
        /// </summary>
        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSTCG4;
        }

        /// <summary>
        /// Marks the 80GB grid as the active spread on mouse down.
        /// </summary>
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GB;
        }

        /// <summary>
        /// Marks the 80GC grid as the active spread on mouse down. No MouseDown handler for the
        /// 80GD grid appears among these methods.
        /// </summary>
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GC;
        }
    }
}
