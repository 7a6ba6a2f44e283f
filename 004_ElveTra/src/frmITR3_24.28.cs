/*
 * Keeps the derived cells of several spreadsheet tabs up to date and opens a shared details panel
 * for a clicked cell button. sprPLAccount_Change recomputes the subtotal and result cells in
 * column 6 of the P&L sheet in dependency order, and spr80RA_Change re-totals four columns into
 * text boxes. Each ButtonClicked handler moves the one grbITRDetails group box onto its own tab.
 * It then sets ITRDetailsTag before calling ITRDetailsSheet, so the tag is already in place when
 * that call runs.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24
    {
        /// <summary>
        /// Runs on every change and rebuilds every computed cell from scratch. Each operand goes
        /// through Conversion.Val, so a blank cell counts as 0 and text such as "12abc" counts as
        /// 12. The statements are ordered so that each total is written before any later line reads
        /// it.
        /// </summary>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));
            // Row 14 adds row 0 to the row 13 subtotal, so it must run after the line above has
            // refreshed row 13.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));
            // Row 32 is the subtotal of rows 22 to 31. The lines below build further subtotals at
            // rows 40, 50, 54, 58, 80 and 86, which all feed the deduction sum for row 89.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));
            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            // Row 89 is row 14 minus one large sum. That sum mixes single input rows with the
            // subtotal rows computed above, which is why this line has to come after all of them.
            // For example, row 14 = 5000 with deductions totalling 3200 gives 1800.
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value)));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value));
            // Row 95 subtracts rows 93 and 94 from row 89. For example, 1800 - 150 - 50 = 1600.
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));
            // Rows 98, 100 and 102 form a chain, each built from the previous result. Reordering
            // these three lines would leave a stale value one step behind.
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));
            sprPLAccount_Sheet1.Cells[102, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[101, 6].Value));
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value));
            sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value));
            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));
            // Unlike the other totals, row 120 is summed from rows 121 and 122, which sit below
            // it.
            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
            // Row 125 is row 123 minus row 124. If the result is negative, the next statement
            // overwrites it with "0". For example, 300 - 500 = -200 becomes 0.
            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value));
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) < 0d)
                sprPLAccount_Sheet1.Cells[125, 6].Text = 0.ToString();
            sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value));
            // Row 132 is clamped at zero the same way. For example, row 130 = 100 and row 131 = 40
            // gives 60 and is kept.
            sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[131, 6].Value));
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value) < 0d)
                sprPLAccount_Sheet1.Cells[132, 6].Text = 0.ToString();
            // Row 133 adds the two clamped values, so it must follow both clamps to avoid summing
            // a negative figure.
            sprPLAccount_Sheet1.Cells[133, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value));
            sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value));
            // When blnAutoCalculate is set, row 94 of the P&L sheet is copied as a number into
            // cell [40,5] of the Sch BP sheet. Row 94 is not itself computed in this method.
            if (blnAutoCalculate)
                sprSchBP_Sheet1.Cells[40, 5].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value);
        }

        /// <summary>
        /// Totals columns 6 to 9 of the 80RA sheet into four text boxes. The text boxes act as
        /// running accumulators: each pass parses the current text with Val, adds the cell value
        /// and writes the sum back.
        /// </summary>
        private void spr80RA_Change(object sender, ChangeEventArgs e)
        {
            // All four boxes are reset to "0" first, so rows removed from the sheet no longer
            // count toward the totals.
            txt80RACash.Text = 0.ToString();
            txt8RADonation.Text = 0.ToString();
            txt80RAEligibleDon.Text = 0.ToString();
            txt80RAOthMode.Text = 0.ToString();
            // The checked cast to short throws an OverflowException if NonEmptyRowCount - 1 is
            // larger than short allows. When the count is 0, loopTo is -1, the loop body never
            // runs, and the boxes stay "0".
            var loopTo = checked((short)(spr80RA_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i += 1)
            {
                // Column mapping: 6 goes to cash, 7 to other mode, 8 to donation and 9 to eligible
                // donation. For example, rows with cash 100 and 250 leave txt80RACash at "350".
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                txt8RADonation.Text = Conversions.ToString(Conversion.Val(txt8RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Adding grbITRDetails to TabPage29's Controls takes it off whichever tab held it before.
        /// BringToFront then draws it above the spreadsheet on that page.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage29.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The key for the details panel comes from the Tag of column 5 on the clicked row.
            // That Tag must be set before the button is clicked, or ITRDetailsTag receives
            // whatever Conversions.ToString makes of an empty tag.
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        private void sprPLAccount_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Same steps as the trading sheet, but the panel goes onto TabPage25 and reads column
            // 5 of the P&L sheet.
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Row 28 takes its tag from column 3, while every other row uses column 4. Presumably
            // the two layouts differ, but the code only shows that row 28 is handled separately.
            if (e.Row == 28)
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[28, 3].Tag);
            }
            else
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Only rows 11 and 13 assign a fixed tag string.
        /// </summary>
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // A click on any row other than 11 or 13 leaves ITRDetailsTag unchanged from the
            // previous handler, and ITRDetailsSheet is still called with that earlier value.
            if (e.Row == 11)
            {
                ITRDetailsTag = "STCG_LandDed";
            }

            if (e.Row == 13)
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }
    }
}
