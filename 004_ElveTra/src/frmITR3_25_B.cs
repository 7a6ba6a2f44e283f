/*
 * Keeps the derived cells of a Spread grid in step with their inputs, totals a variable-length
 * grid into four text boxes, and opens one shared details panel from button clicks in several
 * grids. The profit-and-loss change handler rewrites column 6 in a fixed order, because later
 * formulas read subtotal cells that earlier lines have just written. Each button handler moves the
 * single grbITRDetails group box onto its own tab page and brings it to the front. It then stores
 * a key in the form field ITRDetailsTag and calls ITRDetailsSheet only after that key is set. The
 * blnAutoCalculate flag decides whether one profit-and-loss figure is also copied into the
 * sprSchBP grid.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    /// <summary>
    /// Defines the <see cref="frmITR3_25" />
    /// </summary>
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// The sprPLAccount_Change
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="ChangeEventArgs"/></param>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            // Row 13 gets the sum of the eleven rows 2 through 12 in column 6. Conversion.Val
            // reads the leading number of each cell and yields 0 for an empty cell, so blank
            // inputs count as zero.
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));
            // Row 14 is row 0 plus the row 13 subtotal just written above. This line must stay
            // after that one.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));
            // Row 32 gets the sum of rows 22 through 31. It is one of the subtotals that the row
            // 89 formula below subtracts.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));
            // Row 80 sums rows 71 through 79, and row 86 on the next line sums rows 83 through 85.
            // Both feed the row 89 formula.
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));
            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value));
            // Row 89 is row 14 minus one combined deduction made of plain rows and the subtotal
            // rows 32, 40, 50, 54, 58, 80 and 86. It must run after every one of those subtotals
            // is written. Example: row 14 = 1000 and the deductions total 300, so row 89 becomes
            // 700.
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value)));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value));
            // This starts a chain in which each result feeds the next line. Row 95 = 89 − 93 − 94,
            // row 98 = 95 − 96 − 97, row 100 = 98 + 99, and row 102 = 100 − 101. Example: 700 −
            // 100 − 50 = 550 in row 95.
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value));
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));
            sprPLAccount_Sheet1.Cells[102, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[101, 6].Value));
            // Row 107 sums rows 104 through 106, row 111 sums rows 109 and 110, and row 116 sums
            // rows 113 through 115. None of these feeds another formula in this handler.
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value));
            sprPLAccount_Sheet1.Cells[111, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value));
            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));
            // Here the total in row 120 sits above its inputs, rows 121 and 122, unlike the totals
            // earlier in the column.
            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
            // Row 125 is row 123 minus row 124. The check below then floors it at zero.
            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value));
            // A negative difference is replaced with 0. Example: 50 − 80 = −30 is written as 0.
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) < 0.0)
            {
                sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(0);
            }

            // Row 127 is the sum of rows 128 and 129, which sit below it.
            sprPLAccount_Sheet1.Cells[127, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value));
            // Row 132 is row 130 minus row 131, floored at zero in the same way as row 125.
            sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[131, 6].Value));
            if (Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value) < 0.0)
            {
                sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(0);
            }

            // Row 133 adds the two floored results, so neither part can lower the total below
            // zero.
            sprPLAccount_Sheet1.Cells[133, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[125, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[132, 6].Value));
            // Row 138 is row 136 minus row 137. Unlike rows 125 and 132, this result is not
            // floored, so it can be negative.
            sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value) - Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value));
            // The copy into sprSchBP happens only while blnAutoCalculate is true.
            if (blnAutoCalculate)
            {
                // Row 94 is an input cell, also read by the row 95 formula above. It is stored in
                // sprSchBP row 40, column 5 as a number through Value rather than as text.
                sprSchBP_Sheet1.Cells[40, 5].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value);
            }
        }

        /// <summary>
        /// The spr80RA_Change
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="ChangeEventArgs"/></param>
        private void spr80RA_Change(object sender, ChangeEventArgs e)
        {
            // All four totals are reset to zero before summing. Without this, each change event
            // would add the grid onto the previous totals.
            txt80RACash.Text = Conversions.ToString(0);
            txt8RADonation.Text = Conversions.ToString(0);
            txt80RAEligibleDon.Text = Conversions.ToString(0);
            txt80RAOthMode.Text = Conversions.ToString(0);
            // The last row is the non-empty row count minus one. For an empty grid this is −1, so
            // the loop below never runs and the totals stay 0. The checked cast throws
            // OverflowException if the count exceeds the range of short.
            short lastRow = checked((short)(spr80RA_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= lastRow; i = checked((short)(i + 1)))
            {
                // Each running total is kept as text and re-read with Val on every pass. Columns
                // 6, 7, 8 and 9 go to txt80RACash, txt80RAOthMode, txt8RADonation and
                // txt80RAEligibleDon respectively.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                txt8RADonation.Text = Conversions.ToString(Conversion.Val(txt8RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// The sprTrading_ButtonClicked
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="EditorNotifyEventArgs"/></param>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // A control has one parent, so adding grbITRDetails to TabPage29 removes it from
            // whichever tab showed it before. This lets several grids share the same panel.
            TabPage29.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The key comes from the Tag of column 5 in the clicked row. It is set before
            // ITRDetailsSheet is called.
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// The sprPLAccount_ButtonClicked
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="EditorNotifyEventArgs"/></param>
        private void sprPLAccount_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // This is the same sequence as the trading grid, but on TabPage25, with the key read
            // from column 5 of the profit-and-loss grid.
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// The sprSchBP_ButtonClicked
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="EditorNotifyEventArgs"/></param>
        private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // The panel is hosted on TabPage8 for the sprSchBP grid.
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Row 28 takes its key from column 3. Every other row uses column 4.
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
        /// The sprSTCGLand_ButtonClicked
        /// </summary>
        /// <param name="sender">The sender<see cref="object"/></param>
        /// <param name="e">The e<see cref="EditorNotifyEventArgs"/></param>
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // The panel is hosted on TabPage6 for the sprSTCGLand grid.
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Only rows 11 and 13 map to fixed keys. A click on any other row leaves ITRDetailsTag
            // at whatever value it already held, and ITRDetailsSheet is still called.
            if (e.Row == 11)
            {
                ITRDetailsTag = "STCG_LandDed";
            }
            else if (e.Row == 13)
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }
    }
}
