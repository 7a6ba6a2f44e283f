/*
 * Recomputes derived rows on two FarPoint Spread grids whenever one of their cells changes, then
 * copies selected results into the DEP and DCG grids through Cal_DEP_DCG. DPM is handled over
 * columns 1 to 4 and DOA over columns 2 to 7, and each column is worked as a separate record. In
 * each column, row 3 is a balance of rows 0 to 2, row 6 is an adjustment from rows 4 and 5, and
 * the rows after that hold totals plus a final amount that a flag row can force to 0. Both
 * recalculation handlers end with Cal_DEP_DCG. Two further handlers pass one DCG cell and one DEP
 * cell on to the STCG and SchBP grids.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every column from 1 to 4 is redone on any edit, not just the changed cell.
        /// Conversion.Val reads each cell as a double, and non-numeric text counts as 0.
        /// </summary>
        private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double remainingvalue, Transfervalue;
            Int16 i = 1;
            do
            {
                // Transfervalue is reset for each column, so the previous column's value never
                // reaches the row 18 formula.
                Transfervalue = 0;
                // Row 3 is row0 + row1 - row2, and the next check floors it at 0. For example, 100
                // + 20 - 50 gives 70.
                sprDPM_Sheet1.Cells[3, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) < 0)
                    sprDPM_Sheet1.Cells[3, i].Value = 0;

                // remainingvalue is the negative of the unfloored row 3. It is positive only when
                // row 2 exceeds rows 0 and 1 combined, and that excess is then taken off row 6.
                remainingvalue = Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value);
                // Row 6 is 0 when row 5 exceeds row 4. Otherwise it is row4 - row5, less
                // remainingvalue when that is positive. With row4=30, row5=10 and the 70 example,
                // remainingvalue is -70, so row 6 is 20. Interaction.IIf evaluates both branches
                // and returns an object.
                sprDPM_Sheet1.Cells[6, i].Value = Interaction.IIf((Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value)) < 0, 0, (remainingvalue > 0 ? Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - remainingvalue : Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value)));

                // A positive row 6 is used directly as the transfer amount.
                if (Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) > 0)
                {
                    Transfervalue = Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value);
                }
                else
                {
                    // Row 6 can come out negative when remainingvalue exceeds row4 - row5, so it
                    // is zeroed here. Transfervalue then becomes row5 - row4. With row4=10 and
                    // row5=30 that is 20; when row4 is at least row5 it is zero or negative.
                    sprDPM_Sheet1.Cells[6, i].Value = 0;
                    Transfervalue = Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value);
                }

                // The & is not short-circuit, so both tests are evaluated. DPMCalculation is
                // passed the active column rather than i, and because it sits inside the loop it
                // runs on each of the four passes when enabled.
                if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);

                // Row 12 totals rows 7 to 11, and row 14 is that total less row 13.
                sprDPM_Sheet1.Cells[12, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[9, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, i].Value);
                sprDPM_Sheet1.Cells[14, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[13, i].Value);

                if (Conversion.Val(sprDPM_Sheet1.Cells[17, i].Value) == 0) // DOA NO CEW , 23-05-2018
                {
                    // When row 6 is zero, the transfer is subtracted instead of added.
                    if (Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) == 0)
                    {
                        // Row 18 is row3 - Transfervalue - row12, floored at 0. With row 3 at 70,
                        // a transfer of 20 and row 12 at 40, this gives 10.
                        sprDPM_Sheet1.Cells[18, i].Value = Interaction.IIf((Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Transfervalue - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) < 0), 0, (Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - Transfervalue - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value)));
                    }
                    else
                    {
                        // When row 6 is positive it is added: 70 + 20 - 40 gives 50.
                        sprDPM_Sheet1.Cells[18, i].Value = Interaction.IIf((Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value)) < 0, 0, (Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value)));
                    }

                   
                }
                else
                {
                    // A non-zero row 17 forces row 18 to 0 whatever the other rows hold.
                    sprDPM_Sheet1.Cells[18, i].Value = 0;
                }

                i = (short)(i + 1);
            }
            while (i <= 4);

            // This runs after all four columns, so DEP and DCG copy finished rows.
            Cal_DEP_DCG();
        }

        /// <summary>
        /// Follows the same pattern for DOA over columns 2 to 7, with a shorter layout. Rows 7 and
        /// 8 total into row 9, row 10 is subtracted to give row 11, row 14 is the flag and row 15
        /// the result.
        /// </summary>
        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double remainingvalue;
            Int16 i = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) < 0)
                    sprDOA_Sheet1.Cells[3, i].Value = 0;

                remainingvalue = Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value);
                sprDOA_Sheet1.Cells[6, i].Value = Interaction.IIf((Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value)) < 0, 0, (remainingvalue > 0 ? Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - remainingvalue : Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value)));
                // Here row 6 is floored directly and no separate transfer value is kept.
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) < 0)
                    sprDOA_Sheet1.Cells[6, i].Value = 0;

                // DOACalculation is passed the active column and runs on each of the six passes
                // when enabled.
                if (chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0)
                    DOACalculation(sprDOA_Sheet1.ActiveColumnIndex);

                sprDOA_Sheet1.Cells[9, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, i].Value);
                sprDOA_Sheet1.Cells[11, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, i].Value);

                if (Conversion.Val(sprDOA_Sheet1.Cells[14, i].Value) == 0) // CEW NO DPM , 23-05-2018
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) == 0)
                    {
                        // With row 6 zero, row 15 is row3 + row4 - row5 - row9, floored at 0, so a
                        // surplus in row 5 lowers the result. With row3=70, row4=10, row5=30 and
                        // row9=40, this gives 10.
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf((Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0), 0, (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value)));
                    }
                    else
                    {
                        // With row 6 positive, it replaces the row4 - row5 term, giving row3 +
                        // row6 - row9.
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf((Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value)) < 0, 0, (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value)));
                    }
                }
                else 
                {
                    sprDOA_Sheet1.Cells[15, i].Value = 0;
                }
                i = (short)(i + 1);
            }
            while (i <= 7);
            // Column 1 is outside the loop, and its row 15 simply mirrors its row 0.
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
        /// <summary>
        /// Fills column 2 of DEP and DCG. Each DEP row takes the DPM row 15 or DOA row 12 value
        /// when it is positive, and otherwise falls back to row 14 or row 11. DPM columns 1 to 4
        /// map to rows 1 to 4, and DOA columns 2 to 7 map to rows 7, 8, 9, 11, 12 and 13. Rows 5, 6
        /// and 10 are not written.
        /// </summary>
        private void Cal_DEP_DCG()
        {
            // For example, if DPM column 1 has 0 or less in row 15, DEP[1,2] takes row 14 instead.
            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value) > 0)
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value);
            else
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 1].Value);

            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value) > 0)
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value);
            else
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 2].Value);


            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value) > 0)
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value);
            else
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 3].Value);

            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value) > 0)
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value);
            else
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value);

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0)
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
            else
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0)
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
            else
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0)
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
            else
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0)
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
            else
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0)
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
            else
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);

            // This test checks for non-zero, not positive, so a negative row 12 in DOA column 7 is
            // kept rather than replaced by row 11.
            if (!(Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) == 0))
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
            else
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);


            //'DCG
            sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
            // DCG copies the DPM flag row 17 straight across with no fallback, using the same
            // column-to-row mapping as DEP.
            sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
            sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
            sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);

            // DOA flag row 14 for columns 2 to 7 fills DCG rows 7, 8, 9, 11, 12 and 13.
            sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
            sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
            sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
            sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
            sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
            sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);

        }

        /// <summary>
        /// Passes DCG row 13, which holds DOA column 7's flag, into STCG cell [46,4].
        /// </summary>
        private void sprDCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSTCG_Sheet1.Cells[46, 4].Value = Conversion.Val(sprDCG_Sheet1.Cells[13, 2].Value);
        }

        /// <summary>
        /// Passes DEP row 13, which holds DOA column 7's result, into SchBP cell [44,5].
        /// </summary>
        private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
        }
    }
}
