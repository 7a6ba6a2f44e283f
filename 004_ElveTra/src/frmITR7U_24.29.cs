/*
 * Recalculates every derived cell of a spreadsheet schedule (rows 0 to 33, columns 1 to 3)
 * whenever the grid changes, then copies results into two text boxes and runs one more handler.
 * Columns 1 and 2 hold two parallel sets of amounts, and column 3 is their combined figure. Row 1
 * is 85 percent of row 0, rows 12, 13 and 22 are group totals, row 30 nets those totals, and row
 * 33 adjusts row 30 by rows 31 and 32. Later lines read back cells written by earlier ones, so the
 * statements run in dependency order and reordering them would feed stale values into totals. Net
 * figures in rows 30 and 33 are floored at zero in each column.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs on every change of the grid, whichever cell changed, and ignores sender and e. It
        /// recomputes all derived cells from the current inputs, so running it twice on the same
        /// inputs gives the same result. Conversion.Val reads the leading number of each cell and
        /// yields 0 for a blank or non-numeric value, so empty rows add nothing to any sum.
        /// </summary>
        private void sprSchER_Change(object sender, ChangeEventArgs e)
        {
            // The row 0 total is taken from the entered columns before row 1 is derived from them.
            sprSchER_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value));
            // Row 1 is derived, not entered: each column is 85 percent of row 0, rounded to a
            // whole number, so 1234 becomes 1048.9 and then 1049. Math.Round with no mode sends an
            // exact .5 to the nearest even number.
            sprSchER_Sheet1.Cells[1, 1].Value = Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) * 0.85);
            sprSchER_Sheet1.Cells[1, 2].Value = Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value) * 0.85);
            // This must follow the two lines above, because it sums the freshly derived row 1
            // cells rather than any earlier values.
            sprSchER_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value));
            // Rows 2 to 11 each get column 3 as column 1 plus column 2. These row totals, together
            // with row 1, feed the column 3 group total in row 12.
            sprSchER_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value));
            sprSchER_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value));
            sprSchER_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value));
            sprSchER_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value));
            sprSchER_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value));
            sprSchER_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value));
            sprSchER_Sheet1.Cells[8, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value));
            sprSchER_Sheet1.Cells[9, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value));
            sprSchER_Sheet1.Cells[10, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value));
            sprSchER_Sheet1.Cells[11, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));
            // Row 12 sums rows 1 to 11 for each column. Row 0 is not part of the sum, so only its
            // 85 percent share in row 1 counts toward this total.
            sprSchER_Sheet1.Cells[12, 1].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value));
            sprSchER_Sheet1.Cells[12, 2].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));
            // Column 3 of row 12 is summed from the column 3 row totals written above, so every
            // one of them must already be set.
            sprSchER_Sheet1.Cells[12, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 3].Value));
            // Rows 14 to 21 follow the same per-row pattern and are gathered into the row 13
            // totals below.
            sprSchER_Sheet1.Cells[14, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value));
            sprSchER_Sheet1.Cells[15, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value));
            sprSchER_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value));
            sprSchER_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value));
            sprSchER_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value));
            sprSchER_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value));
            sprSchER_Sheet1.Cells[20, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value));
            sprSchER_Sheet1.Cells[21, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));
            // Row 13 holds a total placed above the rows it sums, so it is written only after rows
            // 14 to 21 are complete.
            sprSchER_Sheet1.Cells[13, 1].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value));
            sprSchER_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));
            sprSchER_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 3].Value));
            // Rows 23 to 29 form a third group whose per-row totals are summed into row 22 further
            // down.
            sprSchER_Sheet1.Cells[23, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value));
            sprSchER_Sheet1.Cells[24, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value));
            sprSchER_Sheet1.Cells[25, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value));
            sprSchER_Sheet1.Cells[26, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value));
            sprSchER_Sheet1.Cells[27, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value));
            sprSchER_Sheet1.Cells[28, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value));
            sprSchER_Sheet1.Cells[29, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
            sprSchER_Sheet1.Cells[22, 1].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
            sprSchER_Sheet1.Cells[22, 2].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
            sprSchER_Sheet1.Cells[22, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));
            // Row 30 nets row 12 against the row 13 total and against rows 24 to 29 one by one;
            // neither row 23 nor the row 22 total enters it. For example, 5000 minus 1000 minus
            // 300 from row 24 gives 3700.
            sprSchER_Sheet1.Cells[30, 1].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
            // A negative net is replaced by 0, so row 30 never drops below zero in this column;
            // the same check follows for columns 2 and 3.
            if (Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value) < 0)
            {
                sprSchER_Sheet1.Cells[30, 1].Text = Conversions.ToString(0);
            }
            sprSchER_Sheet1.Cells[30, 2].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
            if (Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value) < 0)
            {
                sprSchER_Sheet1.Cells[30, 2].Text = Conversions.ToString(0);
            }
            // Column 3 is netted from the column 3 totals rather than added from columns 1 and 2
            // of row 30, and it is floored on its own. The three cells can therefore disagree: if
            // column 1 nets to -100 and is floored to 0 while column 2 nets to 300, column 3 holds
            // 200, not 300.
            sprSchER_Sheet1.Cells[30, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));
            if (Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value) < 0)
            {
                sprSchER_Sheet1.Cells[30, 3].Text = Conversions.ToString(0);
            }
            sprSchER_Sheet1.Cells[31, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value));
            sprSchER_Sheet1.Cells[32, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));
            sprSchER_Sheet1.Cells[33, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value));
            // Row 33 takes the floored row 30, subtracts row 31 and adds row 32 in each column;
            // 3700 minus 500 plus 200 gives 3400. A negative result is again set to 0.
            sprSchER_Sheet1.Cells[33, 1].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value));
            if (Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value) < 0)
            {
                sprSchER_Sheet1.Cells[33, 1].Text = Conversions.ToString(0);
            }
            sprSchER_Sheet1.Cells[33, 2].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));
            if (Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value) < 0)
            {
                sprSchER_Sheet1.Cells[33, 2].Text = Conversions.ToString(0);
            }
            // Column 3 of row 33 follows the same net-and-floor rule on column 3 values, so it can
            // differ from the sum of columns 1 and 2 in the same way as row 30.
            sprSchER_Sheet1.Cells[33, 3].Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 3].Value));
            if (Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value) < 0)
            {
                sprSchER_Sheet1.Cells[33, 3].Text = Conversions.ToString(0);
            }
            // The floored column 3 figure of row 33 is copied out; passing it through Val turns it
            // back into a plain number before it becomes text.
            txtAmtApplied.Text = Conversions.ToString(Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value));
            // Raw cell values are subtracted with Visual Basic late-bound rules instead of Val:
            // the row 0 total minus the derived row 1 total. With 1000 and 234 in row 0, row 1
            // holds 850 and 199, so the box shows 1234 minus 1049, which is 185.
            txtschA_A1AaDifference.Text = Conversions.ToString(Operators.SubtractObject(sprSchER_Sheet1.Cells[0, 3].Value, sprSchER_Sheet1.Cells[1, 3].Value));
            // Called directly with null sender and arguments, and only after both text boxes are
            // set, so that handler runs on the amounts just computed.
            txtVolContribution_TextChanged(null, null);
        }
    }
}
