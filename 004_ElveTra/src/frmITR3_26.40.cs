/*
 * Event handlers on this form recompute totals whenever grid cells change, and open a details
 * panel from a grid button. sprPLAccount_Change rebuilds derived cells in column 6 of
 * sprPLAccount_Sheet1 from the input rows, and its statements must stay in order because later
 * formulas read cells written earlier in the same pass. spr80RA_Change sums four columns of
 * spr80RA_Sheet1 into four text boxes. sprTrading_ButtonClicked puts grbITRDetails on TabPage29,
 * records the clicked row's tag and calls ITRDetailsSheet. Cell values are read with
 * Conversion.Val, so blank or non-numeric text counts as 0 and text such as "12abc" counts as 12.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recomputes every subtotal in column 6 after any change, and writes results through Text
        /// as strings. Intermediate cells such as 13, 32, 40, 50, 54, 58, 80 and 86 are written
        /// before rows 14 and 89 read them back, so moving a statement below one of its readers
        /// would make that reader use the previous pass's value.
        /// </summary>
        private void sprPLAccount_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 13 is the sum of rows 2 through 12; for example, with row 2 = 500, row 3 = 200
            // and the rest blank, row 13 becomes "700".
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));

            // Depends on row 13 having been written by the previous statement.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));
            // Row 32 totals rows 22 through 31; row 89 below subtracts it.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));
            // Row 80 totals rows 71 through 79.
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));
            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            // Row 89 is row 14 minus one grouped sum of single rows (15–20, 41–46, 59–69, 81, 82,
            // 87, 88) and of the subtotals built above (32, 40, 50, 54, 58, 80, 86). For example,
            // row 14 = 1000 with those rows summing to 300 gives 700. Rows inside a subtotal's
            // range, such as 22–31, are not added again here.
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value)));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value));
            // Starts a chain where each result feeds the next: 95 = 89 − 93 − 94, then 98 = 95 −
            // 96 − 97, 100 = 98 + 99 and 102 = 100 − 101, so these four lines must keep this
            // order.
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));
            sprPLAccount_Sheet1.Cells[102, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[101, 6].Value));
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value));
            sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value));
            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));
            // Unlike most totals here, row 120 sums the two rows below it, 121 and 122.
            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value));
            // A negative difference in row 125 is replaced by 0; for example, 123 = 40 and 124 =
            // 90 give −50, which is stored as "0".
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) < 0d)
            {
                sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(0);
            }

            sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value));
            sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[131, 6].Value));
            // Same floor at zero for row 132 (130 − 131).
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value) < 0d)
            {
                sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(0);
            }

            // Adds the two already-floored values, so row 133 is never less than 0.
            sprPLAccount_Sheet1.Cells[133, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value));
            sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value));
            // Rows 140 and 146 each total the five rows directly beneath them.
            sprPLAccount_Sheet1.Cells[140, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[141, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[142, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[143, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[144, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[145, 6].Value));
            sprPLAccount_Sheet1.Cells[146, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[147, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[148, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[149, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[150, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[151, 6].Value));
            // Only when blnAutoCalculate is true is row 94 copied, as a number rather than text,
            // into row 40, column 5 of sprSchBP_Sheet1.
            if (blnAutoCalculate == true)
            {
                sprSchBP_Sheet1.Cells[40, 5].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value);
            }
        }

        /// <summary>
        /// Rebuilds the four totals from scratch on every change. The text boxes are zeroed first
        /// so a new pass does not add onto the previous pass's totals.
        /// </summary>
        private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80RACash.Text = Conversions.ToString(0);
            txt8RADonation.Text = Conversions.ToString(0);
            txt80RAEligibleDon.Text = Conversions.ToString(0);
            txt80RAOthMode.Text = Conversions.ToString(0);
            short x = 0;
            x = 0;
            // Visits rows 0 through NonEmptyRowCount − 1; with no data rows the loop body never
            // runs and all four boxes stay "0".
            while (x <= (spr80RA_Sheet1.NonEmptyRowCount - 1))
            {
                // Each text box acts as the running accumulator: its text is parsed with Val, the
                // cell is added and the sum is written back. Columns 6, 7, 8 and 9 map to
                // txt80RACash, txt80RAOthMode, txt8RADonation and txt80RAEligibleDon in that
                // order.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[x, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[x, 7].Value));
                txt8RADonation.Text = Conversions.ToString(Conversion.Val(txt8RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[x, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[x, 9].Value));
                // The counter is a short, and the increment is unchecked, so it wraps instead of
                // throwing past 32767.
                x = unchecked((short)(x + 1));
            }
        }

        /// <summary>
        /// Opens the details panel for the row whose button cell was clicked.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Adding grbITRDetails to TabPage29's controls moves it there from any earlier parent,
            // and BringToFront keeps the panel above the tab's other controls.
            TabPage29.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The row's column-5 tag is stored in ITRDetailsTag before ITRDetailsSheet is called.
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }
    }
}
