/*
 * Allocates the amounts in row 0 of the sprCGSetOffLOsses_Sheet1 grid against the balances in its
 * column 10, then copies column 10 into a second grid and several text boxes. CGSetOff reads seven
 * amounts from row 0 (columns 3 to 9) and seven balances from rows 1 to 7 of column 10. Each
 * amount then uses up balances row by row in a fixed order. Every portion it takes is written into
 * the cell where the amount's column meets the balance's row. The balances are shared local
 * variables, so whatever one amount consumes is gone for the amounts handled after it. The order
 * of the blocks therefore decides which cells receive what.
 */
using System;
using System.Security.Cryptography;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.MyServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.Xml.Serialization;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Newtonsoft.Json;
using Syncfusion.DocToPDFConverter;
using Syncfusion.DocIO.Rendering;
using Microsoft.Office.Interop.Word;
using Syncfusion.Pdf;
using Convert = System.Convert;
using DataTable = System.Data.DataTable;
using Control = System.Windows.Forms.Control;
using Task = System.Threading.Tasks.Task;
using System.Data;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recomputes the allocation cells on every call: it blanks most earlier results, allocates
        /// again from row 0 and column 10, and finally mirrors column 10 into
        /// sprCurrYearSetoff_Sheet1 and the text boxes. Every allocation block takes the same
        /// greedy step. If the balance covers the remaining amount, the whole remainder is written
        /// and subtracted from the balance. Otherwise the whole balance is written, subtracted from
        /// the remainder, and the balance drops to zero. Whatever is left of an amount after its
        /// last block is not stored anywhere.
        /// </summary>
        private void CGSetOff()
        {
            // Seven of these locals hold row-0 amounts still to be placed and seven hold column-10
            // balances. Which is which follows from the reads below, not from the suffixes:
            // TotSTTLossC is a row-0 amount, while TotLTOPur10LossC is the row-1 balance.
            double TotLTOPur20LossD = 0d;
            double TotLTOPur10LossD = 0d;
            double TotLTOPur20LossC = 0d;
            TotLTOPur20LossD = 0d;
            double TotLTOPur10LossC = 0d;
            double TotLTO10andOthRatesLossD = 0d;
            double TotLTO10andOthRatesLossC = 0d;
            double TotLTOPur20LossC1 = 0d;
            double TotSTOPur15Loss = 0d;
            double TotSTOPur30Loss = 0d;
            double TotSTO15andOthRatesLoss = 0d;
            double TotSTO30andOthRatesLoss = 0d;
            double TotSTTLossD = 0d;
            double TotSTTLossC = 0d;
            double TotLTOPur10LossC1 = 0d;
            // Row 0 supplies the amounts: column 3 to TotSTTLossD, 4 to TotSTTLossC, 5 to
            // TotLTOPur10LossD, 6 to TotLTO10andOthRatesLossD, 7 to TotLTOPur20LossD, 8 to
            // TotLTOPur10LossC1 and 9 to TotLTOPur20LossC1. Conversion.Val takes the leading
            // numeric part of a value and gives 0 for an empty or non-numeric cell. An amount read
            // as 0 makes its whole block below be skipped.
            TotSTTLossD = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            TotSTTLossC = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            TotLTOPur10LossD = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            TotLTO10andOthRatesLossD = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            TotLTOPur20LossD = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            TotLTOPur10LossC1 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            TotLTOPur20LossC1 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            // Only columns 3, 4, 5, 7 and 8 of rows 1 to 7 are blanked. Columns 6 and 9 are not,
            // so a value an earlier call left there stays unless this call writes that cell again.
            var loopTo = 7;
            for (int i = 1, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // An empty Text leaves the cell blank. A cell that no block reaches on this call
                // therefore shows nothing rather than a stale allocation.
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            TotLTOPur10LossC = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            TotLTO10andOthRatesLossC = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            TotLTOPur20LossC = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            TotSTOPur30Loss = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            TotSTOPur15Loss = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            TotSTO15andOthRatesLoss = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            TotSTO30andOthRatesLoss = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            // The column-4 amount is placed first, so it gets first claim on the balances of rows
            // 1, 3, 4, 6, 5 and 7, in that order; it never draws on row 2. The inner blocks do not
            // check whether the amount is already used up. Once it reaches 0, any later row with a
            // positive balance takes the first branch, writes 0 into its column-4 cell and keeps
            // its balance.
            if (TotSTTLossC > 0d)
            {
                // Worked example: an amount of 500 against a row-1 balance of 300 takes the else
                // branch. It writes 300 to [1,4], leaves 200 to place and row 1 at 0. If row 3
                // holds 1000, then 200 goes to [3,4] and row 3 keeps 800. A row-4 balance of 50
                // then has 0 written to [4,4] and stays at 50.
                if (TotLTOPur10LossC > 0d)
                {
                    // The comparison uses >=, so when the balance equals the amount the first
                    // branch runs and both end at exactly 0.
                    if (TotLTOPur10LossC >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = TotSTTLossC;
                        TotLTOPur10LossC = TotLTOPur10LossC - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = TotLTOPur10LossC;
                        TotSTTLossC = TotSTTLossC - TotLTOPur10LossC;
                        TotLTOPur10LossC = 0d;
                    }
                }

                // The row-3 balance is drawn on again by the column-3, column-6 and, through row
                // 3, later blocks, so whatever this block leaves is what they see.
                if (TotLTOPur20LossC > 0d)
                {
                    if (TotLTOPur20LossC >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = TotSTTLossC;
                        TotLTOPur20LossC = TotLTOPur20LossC - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = TotLTOPur20LossC;
                        TotSTTLossC = TotSTTLossC - TotLTOPur20LossC;
                        TotLTOPur20LossC = 0d;
                    }
                }

                // Rows 4 to 7 follow. Row 6 is visited before row 5, which matters when the
                // remaining amount is too small to reach both.
                if (TotSTOPur30Loss > 0d)
                {
                    if (TotSTOPur30Loss >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = TotSTTLossC;
                        TotSTOPur30Loss = TotSTOPur30Loss - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = TotSTOPur30Loss;
                        TotSTTLossC = TotSTTLossC - TotSTOPur30Loss;
                        TotSTOPur30Loss = 0d;
                    }
                }

                // Row 6 is shared with the column-3, 5, 7, 9 and 6 blocks. Whatever is taken here
                // shrinks what those blocks can place in row 6.
                if (TotSTO15andOthRatesLoss > 0d)
                {
                    if (TotSTO15andOthRatesLoss >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = TotSTTLossC;
                        TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = TotSTO15andOthRatesLoss;
                        TotSTTLossC = TotSTTLossC - TotSTO15andOthRatesLoss;
                        TotSTO15andOthRatesLoss = 0d;
                    }
                }

                // When the amount is already exhausted, this row and row 7 still get 0 written as
                // long as their balances are positive.
                if (TotSTOPur15Loss > 0d)
                {
                    if (TotSTOPur15Loss >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = TotSTTLossC;
                        TotSTOPur15Loss = TotSTOPur15Loss - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = TotSTOPur15Loss;
                        TotSTTLossC = TotSTTLossC - TotSTOPur15Loss;
                        TotSTOPur15Loss = 0d;
                    }
                }

                // Any remainder after row 7 is dropped; nothing records the unplaced part of the
                // column-4 amount.
                if (TotSTO30andOthRatesLoss > 0d)
                {
                    if (TotSTO30andOthRatesLoss >= TotSTTLossC)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = TotSTTLossC;
                        TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotSTTLossC;
                        TotSTTLossC = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = TotSTO30andOthRatesLoss;
                        TotSTTLossC = TotSTTLossC - TotSTO30andOthRatesLoss;
                        TotSTO30andOthRatesLoss = 0d;
                    }
                }
            }

            // The column-3 amount draws on rows 2, 3, 4, 6, 5 and 7, never row 1. It sees balances
            // already reduced by the column-4 block, except row 2, which that block does not
            // touch.
            if (TotSTTLossD > 0d)
            {
                // Only this block and the final column-6 block draw on the row-2 balance, so this
                // one gets it first.
                if (TotLTO10andOthRatesLossC > 0d)
                {
                    if (TotLTO10andOthRatesLossC >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = TotSTTLossD;
                        TotLTO10andOthRatesLossC = TotLTO10andOthRatesLossC - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = TotLTO10andOthRatesLossC;
                        TotSTTLossD = TotSTTLossD - TotLTO10andOthRatesLossC;
                        TotLTO10andOthRatesLossC = 0d;
                    }
                }

                // Row 3 may already be at 0 after the column-4 block. In that case this block is
                // skipped and [3,3] stays blank.
                if (TotLTOPur20LossC > 0d)
                {
                    if (TotLTOPur20LossC >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = TotSTTLossD;
                        TotLTOPur20LossC = TotLTOPur20LossC - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = TotLTOPur20LossC;
                        TotSTTLossD = TotSTTLossD - TotLTOPur20LossC;
                        TotLTOPur20LossC = 0d;
                    }
                }

                // The first three blocks here do not test the remaining amount. An exhausted
                // amount therefore writes 0 into [3,3] or [4,3] when those balances are still
                // positive.
                if (TotSTOPur30Loss > 0d)
                {
                    if (TotSTOPur30Loss >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = TotSTTLossD;
                        TotSTOPur30Loss = TotSTOPur30Loss - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = TotSTOPur30Loss;
                        TotSTTLossD = TotSTTLossD - TotSTOPur30Loss;
                        TotSTOPur30Loss = 0d;
                    }
                }

                // From this block on, the remaining amount is tested as well. Once it is used up,
                // column-3 cells in rows 6, 5 and 7 stay blank instead of getting 0.
                if (TotSTTLossD > 0d && TotSTO15andOthRatesLoss > 0d)
                {
                    if (TotSTO15andOthRatesLoss >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = TotSTTLossD;
                        TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = TotSTO15andOthRatesLoss;
                        TotSTTLossD = TotSTTLossD - TotSTO15andOthRatesLoss;
                        TotSTO15andOthRatesLoss = 0d;
                    }
                }

                // Row 5 comes after row 6 here too, matching the column-4 order.
                if (TotSTTLossD > 0d && TotSTOPur15Loss > 0d)
                {
                    if (TotSTOPur15Loss >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = TotSTTLossD;
                        TotSTOPur15Loss = TotSTOPur15Loss - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = TotSTOPur15Loss;
                        TotSTTLossD = TotSTTLossD - TotSTOPur15Loss;
                        TotSTOPur15Loss = 0d;
                    }
                }

                // Whatever the column-3 amount cannot place after row 7 is dropped.
                if (TotSTTLossD > 0d && TotSTO30andOthRatesLoss > 0d)
                {
                    if (TotSTO30andOthRatesLoss >= TotSTTLossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = TotSTTLossD;
                        TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotSTTLossD;
                        TotSTTLossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = TotSTO30andOthRatesLoss;
                        TotSTTLossD = TotSTTLossD - TotSTO30andOthRatesLoss;
                        TotSTO30andOthRatesLoss = 0d;
                    }
                }
            }

            // The column-5 amount starts with row 6, then moves to rows 1, 5, 4 and 7. Row 2 and
            // row 3 are never used for it.
            if (TotLTOPur10LossD > 0d)
            {
                // The outer test already makes the amount positive on entry, so only the row-6
                // balance decides whether this block runs.
                if (TotLTOPur10LossD > 0d && TotSTO15andOthRatesLoss > 0d)
                {
                    if (TotSTO15andOthRatesLoss >= TotLTOPur10LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = TotLTOPur10LossD;
                        TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotLTOPur10LossD;
                        TotLTOPur10LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = TotSTO15andOthRatesLoss;
                        TotLTOPur10LossD = TotLTOPur10LossD - TotSTO15andOthRatesLoss;
                        TotSTO15andOthRatesLoss = 0d;
                    }
                }

                // This block does not test the remaining amount. When row 6 already covered
                // everything and row 1 still has a balance, 0 is written into [1,5].
                if (TotLTOPur10LossC > 0d)
                {
                    if (TotLTOPur10LossC >= TotLTOPur10LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = TotLTOPur10LossD;
                        TotLTOPur10LossC = TotLTOPur10LossC - TotLTOPur10LossD;
                        TotLTOPur10LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = TotLTOPur10LossC;
                        TotLTOPur10LossD = TotLTOPur10LossD - TotLTOPur10LossC;
                        TotLTOPur10LossC = 0d;
                    }
                }

                // From here the remaining amount is tested again, so exhausted rows 5, 4 and 7
                // leave their column-5 cells blank.
                if (TotLTOPur10LossD > 0d && TotSTOPur15Loss > 0d)
                {
                    if (TotSTOPur15Loss >= TotLTOPur10LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = TotLTOPur10LossD;
                        TotSTOPur15Loss = TotSTOPur15Loss - TotLTOPur10LossD;
                        TotLTOPur10LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = TotSTOPur15Loss;
                        TotLTOPur10LossD = TotLTOPur10LossD - TotSTOPur15Loss;
                        TotSTOPur15Loss = 0d;
                    }
                }

                // Row 4 is drawn on after row 5 in this block, unlike the column-4 and column-3
                // orders.
                if (TotLTOPur10LossD > 0d && TotSTOPur30Loss > 0d)
                {
                    if (TotSTOPur30Loss >= TotLTOPur10LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = TotLTOPur10LossD;
                        TotSTOPur30Loss = TotSTOPur30Loss - TotLTOPur10LossD;
                        TotLTOPur10LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = TotSTOPur30Loss;
                        TotLTOPur10LossD = TotLTOPur10LossD - TotSTOPur30Loss;
                        TotSTOPur30Loss = 0d;
                    }
                }

                // Any column-5 remainder after row 7 is dropped.
                if (TotLTOPur10LossD > 0d && TotSTO30andOthRatesLoss > 0d)
                {
                    if (TotSTO30andOthRatesLoss >= TotLTOPur10LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = TotLTOPur10LossD;
                        TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotLTOPur10LossD;
                        TotLTOPur10LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = TotSTO30andOthRatesLoss;
                        TotLTOPur10LossD = TotLTOPur10LossD - TotSTO30andOthRatesLoss;
                        TotSTO30andOthRatesLoss = 0d;
                    }
                }
            }

            // The column-7 amount draws only on rows 6 and 7. Here a zero balance writes an
            // explicit 0 through the else branch, rather than leaving the cell blank as in earlier
            // blocks.
            if (TotLTOPur20LossD > 0d)
            {
                // Example: amount 200 with a row-6 balance of 150 writes 150 to [6,7] and leaves
                // 50 for row 7.
                if (TotSTO15andOthRatesLoss > 0d)
                {
                    if (TotSTO15andOthRatesLoss >= TotLTOPur20LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = TotLTOPur20LossD;
                        TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotLTOPur20LossD;
                        TotLTOPur20LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = TotSTO15andOthRatesLoss;
                        TotLTOPur20LossD = TotLTOPur20LossD - TotSTO15andOthRatesLoss;
                        TotSTO15andOthRatesLoss = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }

                // This block does not test the remaining amount. If row 6 covered it all and row 7
                // has a balance, [7,7] gets 0 through the first branch.
                if (TotSTO30andOthRatesLoss > 0d)
                {
                    if (TotSTO30andOthRatesLoss >= TotLTOPur20LossD)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = TotLTOPur20LossD;
                        TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotLTOPur20LossD;
                        TotLTOPur20LossD = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = TotSTO30andOthRatesLoss;
                        TotLTOPur20LossD = TotLTOPur20LossD - TotSTO30andOthRatesLoss;
                        TotSTO30andOthRatesLoss = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
                }
            }

            // The column-8 amount draws only on rows 5 and 7, and writes an explicit 0 where a
            // balance is already exhausted.
            if (TotLTOPur10LossC1 > 0d)
            {
                if (TotSTOPur15Loss > 0d)
                {
                    if (TotSTOPur15Loss >= TotLTOPur10LossC1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = TotLTOPur10LossC1;
                        TotSTOPur15Loss = TotSTOPur15Loss - TotLTOPur10LossC1;
                        TotLTOPur10LossC1 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = TotSTOPur15Loss;
                        TotLTOPur10LossC1 = TotLTOPur10LossC1 - TotSTOPur15Loss;
                        TotSTOPur15Loss = 0d;
                    }
                }
                else
                {
                    // Column 8 was blanked at the top, so this 0 marks that row 5 had nothing left
                    // when this amount ran.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }

                // The remaining amount may already be 0 here. A positive row-7 balance then gets 0
                // written and keeps its value.
                if (TotSTO30andOthRatesLoss > 0d)
                {
                    if (TotSTO30andOthRatesLoss >= TotLTOPur10LossC1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = TotLTOPur10LossC1;
                        TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotLTOPur10LossC1;
                        TotLTOPur10LossC1 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = TotSTO30andOthRatesLoss;
                        TotLTOPur10LossC1 = TotLTOPur10LossC1 - TotSTO30andOthRatesLoss;
                        TotSTO30andOthRatesLoss = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }
            }

            // The column-9 amount draws only on rows 5 and 6. Column 9 is not blanked at the top,
            // so when this amount is 0 the block is skipped and older values in [5,9] and [6,9]
            // stay.
            if (TotLTOPur20LossC1 > 0d)
            {
                if (TotSTOPur15Loss > 0d)
                {
                    if (TotSTOPur15Loss >= TotLTOPur20LossC1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = TotLTOPur20LossC1;
                        TotSTOPur15Loss = TotSTOPur15Loss - TotLTOPur20LossC1;
                        TotLTOPur20LossC1 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = TotSTOPur15Loss;
                        TotLTOPur20LossC1 = TotLTOPur20LossC1 - TotSTOPur15Loss;
                        TotSTOPur15Loss = 0d;
                    }
                }
                else
                {
                    // An explicit 0 here overwrites whatever an earlier call left in [5,9].
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
                }

                // Row 6 may already have been reduced by the column-4, 3, 5 and 7 blocks.
                if (TotSTO15andOthRatesLoss > 0d)
                {
                    if (TotSTO15andOthRatesLoss >= TotLTOPur20LossC1)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = TotLTOPur20LossC1;
                        TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotLTOPur20LossC1;
                        TotLTOPur20LossC1 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = TotSTO15andOthRatesLoss;
                        TotLTOPur20LossC1 = TotLTOPur20LossC1 - TotSTO15andOthRatesLoss;
                        TotSTO15andOthRatesLoss = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }
            }

            // The column-6 amount is handled last, after every other block has reduced the shared
            // balances. It draws on rows 2, 1, 3, 6, 5 and 7, never row 4. No step here tests the
            // balance or the remaining amount for being positive. Each of these six cells is
            // therefore written whenever this block runs: a zero balance takes the else branch and
            // writes 0, and once the amount is used up every later non-negative balance gets 0
            // through the first branch.
            if (TotLTO10andOthRatesLossD > 0d)
            {
                // Worked example: amount 400 with row 2 at 100, row 1 at 0 and row 3 at 500. This
                // writes 100 to [2,6] and leaves 300. Row 1 gets 0 through the else branch, with
                // 300 still to place. Then 300 goes to [3,6] and row 3 keeps 200. Rows 6, 5 and 7
                // all get 0.
                if (TotLTO10andOthRatesLossC >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossC = TotLTO10andOthRatesLossC - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = TotLTO10andOthRatesLossC;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotLTO10andOthRatesLossC;
                    TotLTO10andOthRatesLossC = 0d;
                }

                // Row 1 may already have been reduced by the column-4 and column-5 blocks before
                // this runs.
                if (TotLTOPur10LossC >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = TotLTO10andOthRatesLossD;
                    TotLTOPur10LossC = TotLTOPur10LossC - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = TotLTOPur10LossC;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotLTOPur10LossC;
                    TotLTOPur10LossC = 0d;
                }

                // Row 3 here reflects what the column-4 and column-3 blocks left.
                if (TotLTOPur20LossC >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = TotLTO10andOthRatesLossD;
                    TotLTOPur20LossC = TotLTOPur20LossC - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = TotLTOPur20LossC;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotLTOPur20LossC;
                    TotLTOPur20LossC = 0d;
                }

                // Rows 6, 5 and 7 are drawn on in that order, after every other column has taken
                // its share.
                if (TotSTO15andOthRatesLoss >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = TotLTO10andOthRatesLossD;
                    TotSTO15andOthRatesLoss = TotSTO15andOthRatesLoss - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = TotSTO15andOthRatesLoss;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotSTO15andOthRatesLoss;
                    TotSTO15andOthRatesLoss = 0d;
                }

                // Column 6 is not blanked at the top, but this block always overwrites rows 1, 2,
                // 3, 5, 6 and 7 when it runs.
                if (TotSTOPur15Loss >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = TotLTO10andOthRatesLossD;
                    TotSTOPur15Loss = TotSTOPur15Loss - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = TotSTOPur15Loss;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotSTOPur15Loss;
                    TotSTOPur15Loss = 0d;
                }

                // Any column-6 remainder after row 7 is dropped.
                if (TotSTO30andOthRatesLoss >= TotLTO10andOthRatesLossD)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = TotLTO10andOthRatesLossD;
                    TotSTO30andOthRatesLoss = TotSTO30andOthRatesLoss - TotLTO10andOthRatesLossD;
                    TotLTO10andOthRatesLossD = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = TotSTO30andOthRatesLoss;
                    TotLTO10andOthRatesLossD = TotLTO10andOthRatesLossD - TotSTO30andOthRatesLoss;
                    TotSTO30andOthRatesLoss = 0d;
                }
            }

            // Copies column 10 of rows 1 to 7 into column 1 of rows 6 to 12 of
            // sprCurrYearSetoff_Sheet1, and into one text box per row. These reads go back to the
            // grid cells, which this method never writes. They therefore show column 10 as it was
            // on entry, not the balances reduced above.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            // The text box receives the same number formatted by Conversions.ToString; an empty
            // cell reads as 0 through Val and shows as "0".
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            // The row offset is fixed at 5: source row 4 lands in row 9, and row 7 lands in row 12
            // below.
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }
    }
}
