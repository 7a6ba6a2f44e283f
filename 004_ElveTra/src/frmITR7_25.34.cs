/*
 * Recomputes derived cells in the gains spreadsheets whenever one of them changes, then refreshes
 * two grand-total text boxes. Each Change handler fills in its own sheet's computed rows and then
 * calls CalculateTotalCG, which sums fixed cells from all the sheets. sprLTCGLand_Change also
 * writes running sums into txtTotLTCGAF23July and txtTotLTCGBF23July, and CalculateTotalCG reads
 * those boxes back, so they hold whatever that handler last produced. The column loops in the land
 * handlers use the form-level field i rather than a local variable.
 */
using System;
using System.Resources;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {

        private void sprLTCG_Change(object sender, ChangeEventArgs e)
        {
            // Row 28 is 20% of row 26 and row 29 is 10% of row 27. Math.Round defaults to rounding
            // half to even, so 12.5 in row 26 gives 2.5, which rounds to 2.
            sprLTCG_Sheet1.Cells[28, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value) * 0.2);
            sprLTCG_Sheet1.Cells[29, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) * 0.1);
            // Both products are clamped at zero before they are subtracted.
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[28, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[28, 4].Value = 0;
            }

            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[29, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[29, 4].Value = 0;
            }

            // Row 30 is their difference, also floored at zero; for example, 200 − 300 gives −100,
            // which becomes 0.
            sprLTCG_Sheet1.Cells[30, 4].Value = Operators.SubtractObject(sprLTCG_Sheet1.Cells[28, 4].Value, sprLTCG_Sheet1.Cells[29, 4].Value);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[30, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[30, 4].Value = 0;
            }

            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
        {
            // Both totals are cleared first because the loop adds to the current box text; without
            // this, each edit would count every column again.
            txtTotLTCGAF23July.Text = "";
            txtTotLTCGBF23July.Text = "";
            // Columns 4 through the last non-empty column are visited.
            var loopTo = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            i = 4;
            while (i <= loopTo)
            {
                // A column whose row 16 text is not a date is skipped completely, so its rows
                // 10–13 and both totals are left unchanged.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    // On or after the cutoff, row 6 goes into the row 10 sum; before it, row 7 is
                    // used instead.
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        // Row 10 = rows 9 + 6 + 8, and row 11 = row 4 − row 10.
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        // Row 13 becomes 0 only when row 12 is positive and larger than row 11.
                        // For example, with row 11 = 500, a row 12 of 800 gives 0, while 300 gives
                        // 200. If row 12 is not positive, a negative row 11 carries through to row
                        // 13.
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                        }

                        // The column's row 13 is added to the on-or-after total, reading the box
                        // back through Val.
                        txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                    else
                    {
                        // This mirrors the branch above, with row 7 in place of row 6, and feeds
                        // the before-cutoff total.
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                        }

                        txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                }

                i = checked(i + 1);
            }

            CalculateTotalCG();
        }

        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            // Every column from 4 on is computed, with no date test. Row 9 = rows 6 + 7 + 8, row
            // 10 = row 4 − row 9, and row 12 follows the same zeroing rule as the land sheet
            // above, using row 11.
            var loopTo = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            i = 4;
            while (i <= loopTo)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }

                i = checked(i + 1);
            }

            CalculateTotalCG();
        }

        private void sprSTCG_Change(object sender, ChangeEventArgs e)
        {
            // This sheet has no derived cells of its own, so only the totals are refreshed.
            CalculateTotalCG();
        }

        /// <summary>
        /// Each grand total is rebuilt from scratch out of fixed cell positions, so moving a row in
        /// any sheet means updating the indices here.
        /// </summary>
        private void CalculateTotalCG()
        {
            double a;
            double b;
            double c;
            double d;
            a = 0d;
            c = 0d;
            d = 0d;
            b = 0d;

            // The checked cast to short throws if the column count minus one exceeds
            // short.MaxValue.
            short loopTo = checked((short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1));
            for (short i = 4; i <= loopTo; i = checked((short)(i + 1)))
            {
                // This reads row 13 of each land column, which sprSTCGLand_Change does not write.
                d = d + Conversion.Val(sprSTCGLand_Sheet1.Cells[13, i].Value);
            }

            d = d + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value);
            b = Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[62, 4].Value);
            a = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            c = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value);
            // The short-term total is the sum of four groups: land columns plus fixed cells (d),
            // column 5 and related cells (b), and the remaining column 4 cells (a, c).
            txtTotalCGSTCG.Text = Conversions.ToString(d + b + a + c);
            double f = Conversion.Val(sprLTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[38, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[53, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[84, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[86, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[91, 4].Value);
            // The first term is the text box filled by sprLTCGLand_Change, so the land figures
            // come from that handler's last run rather than being recomputed here.
            double TotAF23July = Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[26, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[34, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[39, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[85, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[87, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[92, 4].Value);
            double TotBF23July = Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value);
            // The long-term total adds the ungrouped cells (f) to both date-split groups.
            txtTotalLTCG.Text = Conversions.ToString(f + TotAF23July + TotBF23July);
        }
    }
}
