/*
 * Works out short-term and long-term capital gain totals from four input sheets and fills a
 * set-off sheet from them. For each side, it adds a row across the land sheet's columns to fixed
 * cells in column 4 of the matching sheet, and shows the result in a text box. When that total is
 * nonzero, it sorts partial sums by sign into row 0 (negatives, stored as positive magnitudes) or
 * column 2 (non-negatives) of sprCGSetOffLOsses_Sheet1. The short-term side runs first, then the
 * long-term side, and CGSetOff is called last.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void CalculateTotalCG()
        {
            double lsum, lsum1, lsum2;
            double lsumst, lsumlt, lsumstl;
            double a110, a111;

            lsum = 0.0d;
            lsum1 = 0.0d;
            lsum2 = 0.0d;
            lsumst = 0.0d;
            lsumlt = 0.0d;
            lsumstl = 0.0d;
            a110 = 0.0d;
            a111 = 0.0d;

            // Sums row 12 of the land sheet from column 4 up to the last non-empty column, e.g.
            // NonEmptyColumnCount 7 adds columns 4, 5 and 6. With 4 or fewer non-empty columns the
            // loop does not run and lsum stays 0. The checked short casts throw OverflowException
            // if the count goes past short.MaxValue.
            for (short lastCol = checked((short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1)), col = (short)4; col <= lastCol; col = checked((short)(col + 1)))
                lsum += Microsoft.VisualBasic.Conversion.Val(sprSTCGLand_Sheet1.Cells[12, (int)col].Value);

            // The shown total adds lsum and eight column-4 cells, then subtracts cell [57,4].
            // Conversion.Val reads the leading numeric part of each value, so non-numeric text
            // counts as 0.
            txtTotalCGSTCG.Text = Conversions.ToString(lsum + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));
            // The three partial sums reuse most terms of the total but also read cells 54, 55 and
            // 56, which the total does not include. Their sum therefore need not equal the text
            // box value.
            lsumst = Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value);
            lsumlt = Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value);
            lsumstl = lsum + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            // The test parses the text box back rather than using the computed double, so the
            // branch follows the displayed total. When it is zero, the else branch blanks every
            // set-off cell this section owns.
            if (Conversion.Val(txtTotalCGSTCG.Text) != 0d)
            {
                // Each partial sum lands in exactly one of two cells and the other is blanked, so
                // a stale value never stays alongside a new one. For example, lsumst = -500 writes
                // "500" to [0,3] and clears [1,2]. lsumst = 200 clears [0,3] and writes "200" to
                // [1,2]. Zero counts as non-negative.
                if (lsumst < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-lsumst);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(lsumst);
                }
                if (lsumlt < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-lsumlt);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(lsumlt);
                }
                if (lsumstl < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-lsumstl);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    // The non-negative branch also clears [1,5], which the negative branch leaves
                    // untouched.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(lsumstl);
                }
                // The subtracted cell from the total is copied as a numeric Value, not as Text,
                // and is not sign-split.
                a110 = Microsoft.VisualBasic.Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value = (double)a110;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
            }

            // Same column walk as the short-term loop, but it reads row 13 of the long-term land
            // sheet and keeps its own accumulator, lsum1.
            for (short lastCol = checked((short)(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1)), col = (short)4; col <= lastCol; col = checked((short)(col + 1)))
                lsum1 += Microsoft.VisualBasic.Conversion.Val(sprLTCGLand_Sheet1.Cells[13, (int)col].Value);

            // The long-term total adds lsum1 and twelve column-4 cells, minus cell [105,4]. It is
            // parsed back by the following test just as in the short-term block.
            txtTotalLTCG.Text = Conversions.ToString(lsum1 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[101, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[105, 4].Value));

            lsum2 = lsum1 + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[104, 4].Value);
            // lsumlt is reused here. It is safe to overwrite because the short-term block has
            // already written its value.
            lsumlt = Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[78, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value) + Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
            if (Conversion.Val(txtTotalLTCG.Text) != 0.0)
            {
                // Uses the same sign split as the short-term block, with negatives going to row 0
                // columns 7–8 and non-negatives to rows 5–6 of column 2. For example, lsum2 =
                // -1200 writes "1200" to [0,8] and clears [6,2].
                if (lsumlt < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-lsumlt);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(lsumlt);
                }
                if (lsum2 < 0.0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-lsum2);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(lsum2);
                }
                a111 = Microsoft.VisualBasic.Conversion.Val(sprLTCG_Sheet1.Cells[105, 4].Value);
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value = (double)a111;
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            }

            // Runs only after both blocks have written their cells to the set-off sheet.
            CGSetOff();
        }
    }
}
