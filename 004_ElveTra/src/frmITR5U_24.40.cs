/*
 * Recalculates the derived rows of a profit-and-loss sheet whenever it changes, and opens one
 * shared details group box from the button cells of several other sheets. The change handler
 * writes each subtotal into a fixed row of column 6, then reads some of those totals back as
 * inputs to later rows, so the order of its statements is the order of the dependency chain. Each
 * button handler moves grbITRDetails onto its own tab page, shows it, stores a key in
 * ITRDetailsTag and then calls ITRDetailsSheet, so the tag must be set before that call. The
 * capital gains handlers instead show a separate panel when the clicked cell's tag equals a DTAA
 * key.
 */
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Key of the row whose details were last requested, read by ITRDetailsSheet. It starts
        /// empty and is only overwritten, never cleared, so a click that sets no new value leaves
        /// the previous key in place.
        /// </summary>
        private string ITRDetailsTag = "";
        /// <summary>
        /// When true, each recalculation also copies row 99 of the P&amp;L column into the business
        /// schedule sheet. It starts false, so that copy happens only once something sets it true.
        /// </summary>
        private bool blnAutoCalculate = false;

        /// <summary>
        /// Rebuilds every derived cell in column 6 from scratch on each change. Conversion.Val
        /// reads a blank or non-numeric cell as 0 and takes only a leading number from text, so
        /// "12abc" counts as 12. Rows that other formulas read are written first: row 14 needs row
        /// 13, and row 90 needs rows 14, 32, 40, 50, 54, 58, 80 and 87.
        /// </summary>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            // Row 13 is the sum of rows 2 to 12. Row 1 is not part of it.
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[4, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[7, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 6].Value)));
            // Row 14 adds row 0 to the subtotal just written. For example, row 0 = 1000 and rows 2
            // to 12 summing to 250 give row 13 = 250 and row 14 = 1250.
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)));
            // Row 32 sums rows 22 to 31. Row 21 is skipped.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[22, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[25, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[26, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[27, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[31, 6].Value)));
            // Row 40 sums rows 36 to 39.
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[38, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[39, 6].Value)));
            // Rows 50, 54 and 58 each add the two rows just above them.
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[48, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[49, 6].Value)));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[52, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[53, 6].Value)));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[56, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[57, 6].Value)));
            // Row 80 sums rows 71 to 79. Row 70 is not included.
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[71, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[72, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[73, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[74, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[75, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[76, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[77, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[78, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[79, 6].Value)));
            // Row 87 sums rows 84 to 86.
            sprPLAccount_Sheet1.Cells[87, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[86, 6].Value)));
            // Row 90 is row 14 less all expense lines. These are the single rows 15–20, 41–46,
            // 59–69, 81–83 and 88–89, plus the subtotals 32, 40, 50, 54, 58, 80 and 87. Detail
            // rows such as 22–31 enter only through their subtotal, so none is counted twice. With
            // row 14 = 1250 and expenses of 900, row 90 = 350. A negative result is kept here,
            // unlike rows 130 and 137.
            sprPLAccount_Sheet1.Cells[90, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[14, 6].Value)) - (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[15, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[18, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[19, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[20, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[40, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[42, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[43, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[44, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[45, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[46, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[50, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[54, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[58, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[59, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[60, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[61, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[62, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[63, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[64, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[65, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[66, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[67, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[68, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[69, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[80, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[81, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[87, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[88, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[89, 6].Value))));
            // Row 98 adds rows 93, 94, 96 and 97. Row 95 is left out.
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[93, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[94, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[96, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[97, 6].Value)));
            // Row 100 is row 90 minus rows 98 and 99. For example, 350 − 50 − 20 = 280.
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[90, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[98, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[99, 6].Value)));
            // Row 103 is row 100 minus rows 101 and 102. Row 105 then adds row 104 back, and row
            // 107 subtracts row 106.
            sprPLAccount_Sheet1.Cells[103, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[100, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[101, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[102, 6].Value)));
            sprPLAccount_Sheet1.Cells[105, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[103, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, 6].Value)));
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, 6].Value)));
            // Rows 112, 116 and 121 are plain sums of the two or three rows directly above each of
            // them.
            sprPLAccount_Sheet1.Cells[112, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[111, 6].Value)));
            sprPLAccount_Sheet1.Cells[116, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, 6].Value)));
            sprPLAccount_Sheet1.Cells[121, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[118, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[119, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[120, 6].Value)));
            // Unlike the other totals, row 125 sums the rows below it (126 and 127). Those rows
            // are not computed in this method, so their current values are used directly.
            sprPLAccount_Sheet1.Cells[125, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[126, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[127, 6].Value)));
            // Row 130 is row 128 minus row 129, and is then held at zero or above.
            sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[128, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[129, 6].Value)));
            // The check reads back the value just written. For example, row 128 = 100 and row 129
            // = 150 give −50, which is replaced by 0.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, 6].Value)) < 0.0)
            {
                sprPLAccount_Sheet1.Cells[130, 6].Text = Conversions.ToString(0);
            }

            // Row 132 also sums the rows beneath it, 133 and 134, which are inputs.
            sprPLAccount_Sheet1.Cells[132, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[133, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[134, 6].Value)));
            // Row 137 is row 135 minus row 136, and is clamped to zero the same way as row 130.
            sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[135, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[136, 6].Value)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, 6].Value)) < 0.0)
            {
                sprPLAccount_Sheet1.Cells[137, 6].Text = Conversions.ToString(0);
            }

            // Row 138 adds rows 130 and 137 after both have been clamped, so neither can reduce
            // the total. For example, 0 + 40 = 40.
            sprPLAccount_Sheet1.Cells[138, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, 6].Value)));
            // Row 143 is row 141 minus row 142. It is not clamped, so it can go negative.
            sprPLAccount_Sheet1.Cells[143, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[141, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[142, 6].Value)));
            if (blnAutoCalculate == true)
            {
                // Copies row 99, an input row rather than a computed one, as a number into cell
                // [45, 5] of the business schedule. It sets Value, not Text.
                sprSchBP_Sheet1.Cells[45, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[99, 6].Value));
            }
        }

        /// <summary>
        /// A control can have only one parent, so adding grbITRDetails to TabPage28 takes it off
        /// whichever tab held it before. This is how one group box serves every sheet. The key
        /// comes from the tag in column 5 of the clicked row, whichever button column was pressed.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage28.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Same sequence as the trading sheet, but the group box moves to TabPage25 and the key
        /// comes from the column 5 tag of the clicked P&amp;L row.
        /// </summary>
        private void sprPLAccount_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Moves the group box to TabPage8. Row 6 keeps its key in column 4, while every other row
        /// keeps it in column 3.
        /// </summary>
        private void sprSchBP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 6)
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 4].Tag);
            }
            else
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Moves the group box to TabPage6. Only rows 12 and 14 set a key, using fixed strings. A
        /// button on any other row leaves ITRDetailsTag unchanged, and ITRDetailsSheet still runs
        /// with the earlier key.
        /// </summary>
        private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 12)
            {
                ITRDetailsTag = "STCG_LandDed";
            }
            else if (e.Row == 14)
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Compares the tag of the exact cell clicked, by row and column, with "STCG_DTAA". The
        /// false argument makes the comparison binary and so case-sensitive. A null tag counts as
        /// an empty string, does not match, and takes the else branch.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
            {
                // The DTAA panel is raised, sized and placed at fixed coordinates. ITRDetailsTag
                // and the group box are left untouched on this path.
                pnlSTCG4.BringToFront();
                pnlSTCG4.Visible = true;
                pnlSTCG4.Size = new Size(879, 196);
                pnlSTCG4.Location = new Point(119, 271);
            }
            else
            {
                // Shares TabPage6 with the land sheet. The key is the clicked cell's own tag
                // rather than one from a fixed column.
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        /// <summary>
        /// The same test as the short-term sheet, but against "LTCG_DTAA", with the long-term panel
        /// and TabPage15.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
            {
                // Shows the long-term DTAA panel at a fixed size and position. No key is stored
                // and ITRDetailsSheet is not called.
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(900, 196);
                pnlLTCG9.Location = new Point(119, 271);
            }
            else
            {
                // Any other tagged button moves the shared group box to TabPage15 and loads
                // details using that cell's tag.
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }
    }
}
