/*
 * Recomputes the derived totals in column 6 of the profit-and-loss grid whenever that grid
 * changes, and opens a shared details panel when a button is clicked in any of three grids. The
 * change handler reads inputs with Val, so blank or non-numeric cells count as 0. It writes each
 * result back as text, in an order where later totals read subtotals written earlier in the same
 * pass. Each button handler moves the single grbITRDetails group box onto the clicked grid's tab,
 * stores a tag from the clicked row in ITRDetailsTag and then calls ITRDetailsSheet.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// All arithmetic is done in doubles through Val, which yields 0 for empty or non-numeric
        /// cells, so missing inputs never throw. Reordering these statements can make a total read
        /// a stale subtotal, because several later lines read cells written earlier in this method.
        /// </summary>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            // Row 13 is the sum of rows 2 through 12; for example, 100 in row 2, 50 in row 3 and
            // the rest blank gives 150.
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value));

            // Must run after row 13 is written, because it adds that fresh subtotal to row 0 to
            // form row 14.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value));

            // Row 32 is the sum of rows 22 through 31, and row 90 below reads it as one deduction.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value));

            // Row 40 is the sum of rows 36 through 39.
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value));

            // Rows 50, 54 and 58 are each the sum of the two rows just above them.
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value));

            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value));

            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value));

            // Row 80 is the sum of rows 71 through 79.
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value));

            // Row 87 is the sum of rows 84 through 86.
            sprPLAccount_Sheet1.Cells[87, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value));

            // Row 90 is row 14 minus the listed deductions, which include the subtotals in rows
            // 32, 40, 50, 54, 58, 80 and 87, so every one of those must be computed first. For
            // example, row 14 = 1000 and deductions totalling 600 give 400, and deductions above
            // 1000 give a negative result.
            sprPLAccount_Sheet1.Cells[90, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value))) ;

            // Row 98 adds rows 93, 94, 96 and 97 only.
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value));

            // Row 100 is row 90 minus rows 98 and 99, so it depends on both row 90 and row 98 from
            // the lines above.
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[90, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value));

            // Rows 103, 105 and 107 form a chain, each reading the row written just before it, so
            // these three lines must stay in this order.
            sprPLAccount_Sheet1.Cells[103, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[101, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[102, 6].Value));
            sprPLAccount_Sheet1.Cells[105, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[103, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value));

            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value));

            // Rows 112, 116 and 121 are independent sums of the input rows directly above each of
            // them.
            sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value));

            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value));

            sprPLAccount_Sheet1.Cells[121, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[120, 6].Value));

            // Unlike most totals here, row 125 sits above its sources, rows 126 and 127.
            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[126, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[127, 6].Value));
            // Row 130 is row 128 minus row 129 and is clamped on the next step.
            sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value));

            // Reads row 130 back after writing it and replaces a negative result with 0; for
            // example, 200 minus 350 gives -150, which becomes 0.
            if (Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) < 0)
                sprPLAccount_Sheet1.Cells[130, 6].Text = (0).ToString();

            // Row 132 is the sum of rows 133 and 134, which lie below it.
            sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[133, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[134, 6].Value));
            // Row 137 is row 135 minus row 136, clamped to 0 in the same way as row 130.
            sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[135, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value));
            if (Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value) < 0)
                sprPLAccount_Sheet1.Cells[137, 6].Text = (0).ToString();

            // Runs after both clamps, so row 138 adds two values that are each 0 or more.
            sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value));

            // Row 143 is not clamped and can go negative.
            sprPLAccount_Sheet1.Cells[143, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[141, 6].Value) - Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[142, 6].Value));

            // Rows 145 and 151 each sum the five rows directly below them.
            sprPLAccount_Sheet1.Cells[145, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[146, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[147, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[148, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[149, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[150, 6].Value));

            sprPLAccount_Sheet1.Cells[151, 6].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[152, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[153, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[154, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[155, 6].Value) + Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[156, 6].Value));
            // Only when blnAutoCalculate is true, row 99 of this sheet is copied as a number into
            // row 45, column 5 of the Schedule BP grid. Row 99 is an input that no line here
            // writes.
            if (blnAutoCalculate==true) { sprSchBP_Sheet1.Cells[45,5].Value = Microsoft.VisualBasic.Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value); }
        }

        /// <summary>
        /// Handles a button click in the trading grid by showing the shared details panel for the
        /// clicked row.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Adding the group box to this tab's controls re-parents it, because a control has
            // only one parent. It therefore leaves whichever tab showed it last.
            TabPage28.Controls.Add(grbITRDetails);
            // Brings the panel above the other controls on the tab so it is not hidden behind the
            // grid.
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The key for the details sheet comes from the Tag of column 5 in the clicked row.
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            // The tag is assigned before this call, so anything ITRDetailsSheet reads from
            // ITRDetailsTag belongs to the clicked row.
            ITRDetailsSheet();
        }

        /// <summary>
        /// Handles a button click in the profit-and-loss grid in the same way as the trading grid,
        /// but hosts the panel on TabPage25.
        /// </summary>
        private void sprPLAccount_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // As in the trading grid, the row's tag comes from column 5.
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Handles a button click in the Schedule BP grid and hosts the panel on TabPage8.
        /// </summary>
        private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The tag column depends on the row: row 6 uses column 4, and every other row uses
            // column 3. For example, a click on row 10 reads the tag at row 10, column 3.
            if (e.Row == 6)
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
            else
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
            // ITRDetailsSheet is called only after ITRDetailsTag is set on either branch.
            ITRDetailsSheet();


        }

    }
}
