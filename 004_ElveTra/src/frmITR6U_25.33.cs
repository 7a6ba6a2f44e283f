/*
 * Recalculates four FarPoint Spread grids on this form whenever the user edits one of them. Each
 * change to the DPM or DOA grid reruns a fixed column-by-column formula: each row holds a derived
 * amount built from the rows above it, and negative results are clamped to zero. Both handlers
 * then call Cal_DEP_DCG, which copies the finished figures into column 2 of the DEP and DCG grids.
 * The DCG and DEP change handlers each copy one total, row 13 of column 2, onward into the STCG
 * and SchBP grids. Every cell is read through Conversion.Val, so empty or non-numeric text counts
 * as 0.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recomputes the derived rows for DPM columns 1 to 4 in order, reading each cell back
        /// after writing it so later rows see clamped values. The results come out the same
        /// whichever cell the user edited.
        /// </summary>
        private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // a is the amount by which row 2 exceeds rows 0 and 1 together. It is the unclamped
            // value of row 3 with the sign flipped, so it is positive only when row 3 is clamped
            // to 0.
            double a;
            Int16 x1 = 1;
            do
            {
                // b is reset for each column and feeds only the row 18 formula used when row 6 is
                // zero.
                double b = 0;
                // Row 3 is row 0 plus row 1 minus row 2, floored at 0 on the next line. For
                // example, 100 + 20 - 150 = -30 becomes 0.
                sprDPM_Sheet1.Cells[3, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[1, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[2, x1].Value);
                if ((Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, x1].Value) < 0)) sprDPM_Sheet1.Cells[3, x1].Value = 0;
                a = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[2, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[1, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[0, x1].Value);
                // Row 6 is row 4 minus row 5, reduced by any shortfall a, and 0 when row 4 is
                // below row 5. With rows 0 to 2 at 100, 20 and 150, a is 30; with rows 4 and 5 at
                // 50 and 10, row 6 = 40 - 30 = 10. The result can still be negative, for example
                // 40 - 60, and that case is handled on the next line.
                sprDPM_Sheet1.Cells[6, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[5, x1].Value) < 0), 0, (a > 0 ? (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[5, x1].Value)) - a : (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[5, x1].Value))));
                // A positive row 6 is kept as b. Otherwise row 6 is forced to 0 and b becomes row
                // 5 minus row 4, for example 30 - 10 = 20.
                if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, x1].Value) > 0) { b = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, x1].Value); }
                else { sprDPM_Sheet1.Cells[6, x1].Value = 0; b = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[5, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[4, x1].Value); }
                // Only runs when the auto-calculate box is ticked and a column past 0 is active.
                // It receives the active column, not x1, and runs once per loop pass, so up to
                // four times per edit.
                if ((chkAutoCalculatrDEM.Checked == true & sprDPM_Sheet1.ActiveColumnIndex > 0)) { DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex); }
                // Row 12 sums rows 7 to 11, and row 14 below is that sum less row 13.
                sprDPM_Sheet1.Cells[12, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[7, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[8, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[9, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[10, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[11, x1].Value);
                sprDPM_Sheet1.Cells[14, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[13, x1].Value);
                // Any nonzero row 17 forces row 18 to 0 for this column. Cal_DEP_DCG later copies
                // row 17 into the DCG grid.
                if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, x1].Value) == 0)
                {
                    if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, x1].Value) == 0)
                    {
                        // With row 6 at 0, b (set above from the same row 6 test) is row 5 minus
                        // row 4, so this computes row 3 + row 4 - row 5 - row 12, floored at 0.
                        // That matches the DOA formula for the same case.
                        sprDPM_Sheet1.Cells[18, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, x1].Value) - b - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, x1].Value) < 0), 0, (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, x1].Value) - b - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, x1].Value)));
                    }
                    else
                    {
                        // Example: row 3 at 0, row 6 at 10 and row 12 at 5 give 0 + 10 - 5 = 5 in
                        // row 18.
                        sprDPM_Sheet1.Cells[18, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, x1].Value) < 0), 0, (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[6, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[12, x1].Value)));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[18, x1].Value = 0;
                }
                x1++;
            }
            while (x1 <= 4);
            // Refreshes the DEP and DCG copies only after all four columns are recomputed.
            Cal_DEP_DCG();
        }
        /// <summary>
        /// Applies the DPM row 3 and row 6 rules to DOA columns 2 to 7, with a shorter cost block
        /// and the result in row 15.
        /// </summary>
        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double a;
            // Starts at column 2, so column 1 is not run through the formulas; its row 15 is set
            // after the loop.
            Int16 x1 = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[1, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[2, x1].Value);
                if ((Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[3, x1].Value) < 0)) sprDOA_Sheet1.Cells[3, x1].Value = 0;
                a = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[2, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[1, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, x1].Value);
                // This uses the same shortfall-reduced difference as in DPM. For example, rows 4
                // and 5 at 50 and 10 with a at 30 give 10.
                sprDOA_Sheet1.Cells[6, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, x1].Value) < 0), 0, (a > 0 ? (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, x1].Value)) - a : (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, x1].Value))));
                // Here a negative row 6 is simply clamped to 0, and no b is kept.
                if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[6, x1].Value) < 0) sprDOA_Sheet1.Cells[6, x1].Value = 0;
                // Runs under the same checkbox and active-column test as in DPM, once per pass, so
                // up to six times per edit.
                if ((chkAutoCalculatrDEM.Checked == true & sprDOA_Sheet1.ActiveColumnIndex > 0)) { DOACalculation(sprDOA_Sheet1.ActiveColumnIndex); }
                // Row 9 is row 7 plus row 8, and row 11 below is row 9 less row 10.
                sprDOA_Sheet1.Cells[9, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[7, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[8, x1].Value);
                sprDOA_Sheet1.Cells[11, x1].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[9, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[10, x1].Value);
                // Any nonzero row 14 forces row 15 to 0. Row 14 is also what Cal_DEP_DCG copies
                // into DCG.
                if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, x1].Value) == 0)
                {
                    if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[6, x1].Value) == 0)
                    {
                        // Example: rows 3, 4, 5 and 9 at 0, 10, 30 and 5 give -25, which is stored
                        // as 0.
                        sprDOA_Sheet1.Cells[15, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[9, x1].Value) < 0), 0, (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[4, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[5, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[9, x1].Value)));
                    }
                    else
                    {
                        // Example: row 3 at 20, row 6 at 10 and row 9 at 12 give 18.
                        sprDOA_Sheet1.Cells[15, x1].Value = Interaction.IIf((Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[6, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[9, x1].Value) < 0), 0, (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[3, x1].Value) + Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[6, x1].Value) - Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[9, x1].Value)));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, x1].Value = 0;
                }
                x1++;
            }
            while (x1 <= 7);
            // Column 1 skips the formulas and its row 15 just mirrors its row 0.
            sprDOA_Sheet1.Cells[15, 1].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
        /// <summary>
        /// Copies into DEP column 2 a value from each DPM column 1 to 4 (DEP rows 1 to 4) and from
        /// each DOA column 2 to 7 (DEP rows 7, 8, 9, 11, 12 and 13). Each copy uses row 15 (DPM) or
        /// row 12 (DOA) when positive, and otherwise row 14 or row 11. DCG gets the row 17 and row
        /// 14 values from the same columns. DEP and DCG rows 5, 6 and 10 are not written.
        /// </summary>
        private void Cal_DEP_DCG()
        {
            // Example: DPM row 15 at 0 and row 14 at 35 put 35 into DEP row 1.
            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value) > 0) { sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value); }
            else { sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 1].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value) > 0) { sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value); }
            else { sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 2].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value) > 0) { sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value); }
            else { sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 3].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value) > 0) { sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value); }
            else { sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0) { sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value); }
            else { sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0) { sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value); }
            else { sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0) { sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value); }
            else { sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0) { sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value); }
            else { sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value); }
            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0) { sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value); }
            else { sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value); }
            // Unlike the five DOA tests above, this one takes row 12 whenever it is nonzero, so a
            // negative row 12 in column 7 is copied as is.
            if (!(Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) == 0)) { sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value); }
            else { sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value); }

            // These are the row 17 and row 14 values that forced row 18 and row 15 to 0 in the
            // change handlers.
            sprDCG_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
            sprDCG_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
            sprDCG_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
            sprDCG_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
            sprDCG_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
            sprDCG_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
            sprDCG_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
            sprDCG_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
            sprDCG_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
            sprDCG_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
        }
        /// <summary>
        /// Carries the DCG row 13 total, which comes from DOA column 7, into cell row 46, column 4
        /// of the STCG grid.
        /// </summary>
        private void sprDCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSTCG_Sheet1.Cells[46, 4].Value = Microsoft.VisualBasic.Conversion.Val(sprDCG_Sheet1.Cells[13, 2].Value);
        }
        /// <summary>
        /// Carries the DEP row 13 total, which also comes from DOA column 7, into cell row 44,
        /// column 5 of the SchBP grid.
        /// </summary>
        private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[44, 5].Value = Microsoft.VisualBasic.Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
        }
    }
}
