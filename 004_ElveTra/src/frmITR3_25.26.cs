/*
 * Totals short-term and long-term capital gains from the land and capital-gain grids into two form
 * text boxes. When ChkManual is checked, it also fills the set-off grid: each negative subtotal
 * goes as a positive amount into row 0, and each zero or positive subtotal goes into column 2. The
 * short-term half runs before the long-term half, and each half clears and refills only its own
 * cells. Each half reads its text box back after writing it, so the total must be set before the
 * manual block that checks it.
 */
#pragma warning disable IDE0006, IDE1006
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads sprSTCGLand, sprSTCG, sprLTCGLand, sprLTCG, txtTotalAfter23July and
        /// txtTotalBefore23July. Writes txtTotalCGSTCG and txtTotalLTCG on every call. Writes
        /// sprCGSetOffLOsses only when ChkManual is checked. Conversion.Val reads the leading
        /// number of a cell, so non-numeric text counts as 0.
        /// </summary>
        private void CalculateTotalCG()
        {
            // a, b and c are three separate short-term subtotals that fill set-off columns 3, 4
            // and 5 or rows 1, 2 and 3.
            double a, b, c;
            double Dif3 = 0;
            double Dif2 = 0;
            double LT = 0;
            double LTCGDif = 0;
            double STCG = 0, LTCG2 = 0;
            double LTCGTot = 0;

            STCG = 0d;
            // Adds row 12 of the land grid from column 4 to the last non-empty column. If the grid
            // has fewer than five non-empty columns, the loop does not run and STCG stays 0.
            for (short i = 4, loopTo = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); i <= loopTo; i++)
                STCG += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);

            // This displayed total differs from the STCG variable built below. Here row 60 is
            // subtracted, and rows 13, 15, 33, 55 and 61 plus cell 13,5 are added. The set-off
            // block reads this text later to decide whether to blank the short-term cells.
            txtTotalCGSTCG.Text = Conversions.ToString(STCG + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) +
                    Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) +
                    Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) +
                    Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value) -
                    Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value));

            // Each subtotal mixes cells from column 4 with, for b, the column 5 cell of row 13.
            // For example, cells 13,4=1000, 16,4=-3000 and 56,4=0 give a=-2000.
            a = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            b = Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value);
            c = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value);
            // Extends the land sum with rows 3, 18, 50, 54 and 59 only. This is the fourth
            // short-term figure used for set-off column 6 or row 4.
            STCG = STCG + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) +
                    Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value) +
                    Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value);

            // In manual mode the set-off grid is rebuilt from scratch. All target cells are
            // blanked first, so no value from an earlier call survives when a branch leaves a cell
            // empty.
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                // Splits the sign. With a=-2000, cell 0,3 gets "2000" and cell 1,2 stays blank.
                // With a=800, cell 1,2 gets "800". A value of exactly 0 takes the else branch and
                // writes "0" into column 2.
                if (a < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-a);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(a);
                }
                if (b < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-b);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(b);
                }
                if (c < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-c);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(c);
                }


                // Same sign split for the extended STCG: a loss goes to row 0 column 6, a gain to
                // row 4 column 2.
                if (STCG < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-STCG);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(STCG);
                }

                // Cell 60,4 is the one subtracted in the displayed total, and it feeds set-off
                // column 7 or row 5 by the same sign rule.
                LTCGDif = Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value);
                if (LTCGDif < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-LTCGDif);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(LTCGDif);
                }

                // When cell 60,4 is positive but the displayed short-term total reads as 0, every
                // short-term set-off cell written above is blanked again. This relies on
                // txtTotalCGSTCG having been set earlier in this call.
                if(LTCGDif>0)
                {
                    if (Conversion.Val(txtTotalCGSTCG.Text) == 0)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                        
                        sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    }
                }

            }

            LTCG2 = 0;
            // Long-term land sum over row 15, starting at column 4. The upper bound is
            // ColumnCount, not NonEmptyColumnCount as in the short-term loop, so trailing empty
            // columns are read too and add 0.
            for (short i = 4, loopTo1 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); i <= loopTo1; i++)
                LTCG2 += Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value);
            // The displayed long-term total. Row 163 is the only term subtracted, and both columns
            // 4 and 5 of rows 5 and 150 are included.
            LTCGTot = LTCG2 + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[29, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[46, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[67, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[79, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[120, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[130, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[150, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[150, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[156, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[157, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[163, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[164, 4].Value);
            // Dif3, Dif2 and LT are three long-term subtotals for set-off columns 8, 9 and 10 or
            // rows 6, 7 and 8. Dif2 starts from txtTotalAfter23July and LT from
            // txtTotalBefore23July, so both text boxes must hold current values before this runs.
            Dif3 = Conversion.Val(sprLTCG_Sheet1.Cells[47, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[68, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[99, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[101, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[121, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[131, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[158, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[160, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[165, 4].Value);
            Dif2 = Conversion.Val(txtTotalAfter23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[48, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[69, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[122, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[132, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[150, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[155, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[159, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[161, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[166, 4].Value);
            LT = Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[30, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[80, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[150, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[152, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[154, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[162, 4].Value);
            // Must be set before the manual block, whose final check reads this text back.
            txtTotalLTCG.Text = Conversions.ToString(LTCGTot);

            // Long-term counterpart of the earlier manual block. It clears columns 8 to 11 of row
            // 0 and rows 6 to 9 of column 2, leaving the short-term cells untouched.
            if (ChkManual.Checked)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                // Same sign split as the short-term half. With Dif3=-450, cell 0,8 gets "450".
                // With Dif3=0, cell 6,2 gets "0".
                if (Dif3 < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-Dif3);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(Dif3);
                }
                if (Dif2 < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-Dif2);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(Dif2);
                }
                if (LT < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-LT);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(LT);
                }

                // Reuses LTCGDif for cell 163,4, the term subtracted in the long-term total. It
                // feeds column 11 or row 9.
                LTCGDif = Conversion.Val(sprLTCG_Sheet1.Cells[163, 4].Value);
                if (LTCGDif < 0)
                {
                    // Unlike the other set-off cells, these two are written through Value as a
                    // number rather than as text.
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = -LTCGDif;
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = LTCGDif;
                }

             

                // When cell 163,4 is positive but txtTotalLTCG reads as 0, all long-term set-off
                // cells are blanked again, including the one just written in row 9.
                if (LTCGDif > 0)
                {
                    if (Conversion.Val(txtTotalLTCG.Text) == 0)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                        
                        sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                    }
                }
            }
        }
    }
}
