/*
 * Sets amounts from row 0 of the capital-gains set-off grid (sprCGSetOffLOsses_Sheet1) against the
 * balances in column 10 of rows 1 to 7. Each applied portion goes into the cell where the amount's
 * column meets the balance's row. CGSetOff and CGSetOff21062023 share one layout: blank the result
 * cells, load the column-10 balances into locals, run a fixed sequence of greedy set-off blocks
 * that draw those locals down, then copy column 10 into sprCurrYearSetoff_Sheet1 and the summary
 * text boxes. Every block decrements the same locals, so block order decides which row-0 amount
 * gets first claim on each balance. Two Advance handlers each add one row to their grid when the
 * grid advances forward.
 */
using ElveTra;
using System.Security.Principal;
using BriteRex;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using static System.Net.Mime.MediaTypeNames;
using static ElveTra.frmITR6U_24;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes seven row-0 amounts (columns 3 to 9) and runs a fixed sequence of set-off blocks,
        /// one per column, in the order 4, 3, 5, 7, 8, 9, 6. Each block walks a fixed list of rows.
        /// For each row it writes into cell [row, column] the smaller of the amount still left and
        /// that row's remaining column-10 balance, then subtracts that figure from both. Later
        /// blocks therefore see only what earlier blocks left. At the end it publishes the
        /// column-10 values to the current-year grid and the text boxes.
        /// </summary>
        private void CGSetOff()
        {
            //STGC
            double dblSTGCAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            // Conversion.Val returns 0 when a cell holds nothing numeric, so an empty row-0 cell
            // makes its whole block below skip, because each block starts with an amount > 0 test.
            double dblSTGC30Amount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            double dblSTGCDTAAAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            //LTCG
            double dblLTCG20Amount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            double dblLTCGAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            double dblLTCG15Amount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            double dblLTCGDTAAAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            // Only columns 3, 4, 5, 7 and 8 of rows 1 to 7 are blanked here. Columns 6 and 9 keep
            // whatever they held until the column-6 or column-9 block below writes them. Those
            // blocks run only when their row-0 amount is positive.
            int i = 0;
            for (i = 1; i <= 7; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            var dblSTCGLTCGReal15LongtermCG = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            var dblSTCGLTCGLTCG = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            var dblSTCGLTCG30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            var dblSTCGLTCGLTCGREAL = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            var dblSTCGLTCG15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            var DblSTCGLTCG20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            var dblSTCGDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            

            // STCG 
            if (dblSTGC30Amount > 0)
            {
                // Each step follows one pattern. If the balance covers the amount, the whole
                // amount is written and the balance shrinks. Otherwise the whole balance is
                // written, the amount shrinks and the balance drops to 0. Example: amount 100,
                // row-1 balance 60 gives [1,4] = 60, amount 40, balance 0. Then a row-3 balance of
                // 50 gives [3,4] = 40, balance 10, amount 0.
                if (dblSTCGLTCGReal15LongtermCG > 0)
                {
                    if ((dblSTCGLTCGReal15LongtermCG >= dblSTGC30Amount))
                    {
                        // Writes the amount applied against row 1 into column 4, the column the
                        // amount was read from.
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblSTGC30Amount;
                        dblSTCGLTCGReal15LongtermCG = dblSTCGLTCGReal15LongtermCG - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dblSTCGLTCGReal15LongtermCG;
                        dblSTGC30Amount = dblSTGC30Amount - dblSTCGLTCGReal15LongtermCG;
                        dblSTCGLTCGReal15LongtermCG = 0;
                    }
                }
                // Row 2 is not among the column-4 targets, so [2,4] stays blank. The steps in this
                // block do not test whether the amount is still positive. Once it reaches 0, any
                // later row with a positive balance passes the >= test, so its cell gets 0 and its
                // balance is left unchanged.
                if (dblSTCGLTCG30 > 0)
                {
                    if ((dblSTCGLTCG30 >= dblSTGC30Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dblSTGC30Amount;
                        dblSTCGLTCG30 = dblSTCGLTCG30 - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value =dblSTCGLTCG30;
                        dblSTGC30Amount = dblSTGC30Amount - dblSTCGLTCG30;
                        dblSTCGLTCG30 = 0;
                    }
                }
                // Row 4's balance is shared with the column-3 and column-5 blocks below, so
                // whatever column 4 takes here is no longer available to them.
                if (dblSTCGLTCGLTCGREAL > 0)
                {
                    if ((dblSTCGLTCGLTCGREAL >= dblSTGC30Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblSTGC30Amount;
                        dblSTCGLTCGLTCGREAL = dblSTCGLTCGLTCGREAL - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dblSTCGLTCGLTCGREAL;
                        dblSTGC30Amount = dblSTGC30Amount - dblSTCGLTCGLTCGREAL;
                        dblSTCGLTCGLTCGREAL = 0;
                    }
                }
                if (dblSTCGLTCG15 > 0)
                {
                    if ((dblSTCGLTCG15 >= dblSTGC30Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblSTGC30Amount;
                        dblSTCGLTCG15 = dblSTCGLTCG15 - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dblSTCGLTCG15;
                        dblSTGC30Amount = dblSTGC30Amount - dblSTCGLTCG15;
                        dblSTCGLTCG15 = 0;
                    }
                }
                // Row 6 is the first target of several later blocks (columns 5, 7 and 9), so a
                // large column-4 figure here can leave those blocks little or nothing.
                if (DblSTCGLTCG20 > 0)
                {
                    if ((DblSTCGLTCG20 >= dblSTGC30Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dblSTGC30Amount;
                        DblSTCGLTCG20 = DblSTCGLTCG20 - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = DblSTCGLTCG20;
                        dblSTGC30Amount = dblSTGC30Amount - DblSTCGLTCG20;
                        DblSTCGLTCG20 = 0;
                    }
                }
                // Row 7 is the last stop for column 4. Any amount still left after this step is
                // dropped, because nothing records an unabsorbed remainder.
                if (dblSTCGDTAA > 0)
                {
                    if ((dblSTCGDTAA >= dblSTGC30Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblSTGC30Amount;
                        dblSTCGDTAA = dblSTCGDTAA - dblSTGC30Amount;
                        dblSTGC30Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dblSTCGDTAA;
                        dblSTGC30Amount = dblSTGC30Amount - dblSTCGDTAA;
                        dblSTCGDTAA = 0;
                    }
                }
            }

            // STGC
            if (dblSTGCAmount > 0)
            {
                // Column 3's amount goes first to row 2, then rows 3 and 4, then rows 5, 6 and 7;
                // row 1 is never a target. Rows 3 to 7 have already been reduced by the column-4
                // block, so column 3 sees only their leftovers. Example: row-3 balance 50 with 40
                // taken above leaves 10. A column-3 amount of 25 with row 2 at 0 then puts 0 in
                // [2,3] and 10 in [3,3], and moves on with 15.
                if (dblSTCGLTCGLTCG > 0)
                {
                    // With row 2's balance above zero, this comparison decides between writing the
                    // full amount and writing only the balance.
                    if ((dblSTCGLTCGLTCG >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblSTGCAmount;
                        dblSTCGLTCGLTCG = dblSTCGLTCGLTCG - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dblSTCGLTCGLTCG;
                        dblSTGCAmount = dblSTGCAmount - dblSTCGLTCGLTCG;
                        dblSTCGLTCGLTCG = 0;
                    }
                }
                // This step has no amount guard, so when row 2 already absorbed everything, a
                // positive row-3 balance still yields 0 in [3,3].
                if (dblSTCGLTCG30 > 0)
                {
                    if ((dblSTCGLTCG30 >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTGCAmount;
                        dblSTCGLTCG30 = dblSTCGLTCG30 - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTCGLTCG30;
                        dblSTGCAmount = dblSTGCAmount - dblSTCGLTCG30;
                        dblSTCGLTCG30 = 0;
                    }
                }
                if (dblSTCGLTCGLTCGREAL > 0)
                {
                    if ((dblSTCGLTCGLTCGREAL >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTGCAmount;
                        dblSTCGLTCGLTCGREAL = dblSTCGLTCGLTCGREAL - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dblSTCGLTCGLTCGREAL;
                        dblSTGCAmount = dblSTGCAmount - dblSTCGLTCGLTCGREAL;
                        dblSTCGLTCGLTCGREAL = 0;
                    }
                }
                // From here on each step also requires the amount to be positive. Once column 3 is
                // used up, cells [5,3] to [7,3] stay blank (as cleared above) rather than showing
                // 0.
                if (dblSTGCAmount > 0 && dblSTCGLTCG15 > 0)
                {
                    if ((dblSTCGLTCG15 >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblSTGCAmount;
                        dblSTCGLTCG15 = dblSTCGLTCG15 - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblSTCGLTCG15;
                        dblSTGCAmount = dblSTGCAmount - dblSTCGLTCG15;
                        dblSTCGLTCG15 = 0;
                    }
                }
                // Row 6 keeps only what the column-4 block left; whatever column 3 takes here is
                // no longer there for the column-5, column-7 and column-9 blocks that follow.
                if (dblSTGCAmount > 0 && DblSTCGLTCG20 > 0)
                {
                    if ((DblSTCGLTCG20 >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblSTGCAmount;
                        DblSTCGLTCG20 = DblSTCGLTCG20 - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = DblSTCGLTCG20;
                        dblSTGCAmount = dblSTGCAmount - DblSTCGLTCG20;
                        DblSTCGLTCG20 = 0;
                    }
                }
                // Row 7 is the last stop for column 3. Any amount still left after this step is
                // discarded.
                if (dblSTGCAmount > 0 && dblSTCGDTAA > 0)
                {
                    if ((dblSTCGDTAA >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblSTGCAmount;
                        dblSTCGDTAA = dblSTCGDTAA - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dblSTCGDTAA;
                        dblSTGCAmount = dblSTGCAmount - dblSTCGDTAA;
                        dblSTCGDTAA = 0;
                    }
                }
            }

            // STCGDTAA
            if (dblSTGCDTAAAmount > 0)
            {
                // Column 5's amount goes to rows in the order 6, 1, 5, 4, 7. Row 6 comes first
                // here, although it comes late in the column-3 and column-4 blocks. The outer test
                // already guarantees a positive amount on entry, so the inner repeat of that test
                // matters only for later steps.
                if (dblSTGCDTAAAmount > 0 && DblSTCGLTCG20 > 0)
                {
                    if ((DblSTCGLTCG20 >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblSTGCDTAAAmount;
                        DblSTCGLTCG20 = DblSTCGLTCG20 - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = DblSTCGLTCG20;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - DblSTCGLTCG20;
                        DblSTCGLTCG20 = 0;
                    }
                }
                // This step lacks the amount guard the others in this block have. If row 6
                // absorbed the whole column-5 amount, a positive row-1 balance still causes [1,5]
                // to be set to 0.
                if (dblSTCGLTCGReal15LongtermCG > 0)
                {
                    if ((dblSTCGLTCGReal15LongtermCG >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTGCDTAAAmount;
                        dblSTCGLTCGReal15LongtermCG = dblSTCGLTCGReal15LongtermCG - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTCGLTCGReal15LongtermCG;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - dblSTCGLTCGReal15LongtermCG;
                        dblSTCGLTCGReal15LongtermCG = 0;
                    }
                }
                // Row 5's balance here is what remains after columns 4 and 3 have both drawn on
                // it.
                if (dblSTGCDTAAAmount > 0 && dblSTCGLTCG15 > 0)
                {
                    if ((dblSTCGLTCG15 >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = dblSTGCDTAAAmount;
                        dblSTCGLTCG15 = dblSTCGLTCG15 - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = dblSTCGLTCG15;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - dblSTCGLTCG15;
                        dblSTCGLTCG15 = 0;
                    }
                }
                // Row 4 comes after rows 6, 1 and 5 in this block, so it absorbs only what those
                // three rows could not.
                if (dblSTGCDTAAAmount > 0 && dblSTCGLTCGLTCGREAL > 0)
                {
                    if ((dblSTCGLTCGLTCGREAL >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblSTGCDTAAAmount;
                        dblSTCGLTCGLTCGREAL = dblSTCGLTCGLTCGREAL - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dblSTCGLTCGLTCGREAL;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - dblSTCGLTCGLTCGREAL;
                        dblSTCGLTCGLTCGREAL = 0;
                    }
                }
                // Row 7 is the final target for column 5. Any amount still left after this step is
                // dropped.
                if (dblSTGCDTAAAmount > 0 && dblSTCGDTAA > 0)
                {
                    if ((dblSTCGDTAA >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblSTGCDTAAAmount;
                        dblSTCGDTAA = dblSTCGDTAA - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dblSTCGDTAA;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - dblSTCGDTAA;
                        dblSTCGDTAA = 0;
                    }
                }
            }

            // STCGLTCGREAL
            if (dblLTCGAmount > 0)
            {
                // Column 7's amount is applied only to rows 6 and 7. Unlike the blocks above, a
                // non-positive balance does not skip the cell: the else branch writes an explicit
                // 0. So when the column-7 amount is positive, [6,7] and [7,7] always end up
                // holding a number, never blank.
                if (DblSTCGLTCG20 > 0)
                {
                    // Row 6 still has something left, so the set-off proceeds as in the earlier
                    // blocks.
                    if ((DblSTCGLTCG20 >= dblLTCGAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLTCGAmount;
                        DblSTCGLTCG20 = DblSTCGLTCG20 - dblLTCGAmount;
                        dblLTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = DblSTCGLTCG20;
                        dblLTCGAmount = dblLTCGAmount - DblSTCGLTCG20;
                        DblSTCGLTCG20 = 0;
                    }
                }
                else
                {
                    // Shows 0 rather than leaving the cell blank, when row 6 has nothing left for
                    // column 7.
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }
                // Runs even after row 6 has absorbed everything. With the amount at 0 and a
                // positive row-7 balance, [7,7] becomes 0.
                if (dblSTCGDTAA > 0)
                {
                    if ((dblSTCGDTAA >= dblLTCGAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblLTCGAmount;
                        dblSTCGDTAA = dblSTCGDTAA - dblLTCGAmount;
                        dblLTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dblSTCGDTAA;
                        dblLTCGAmount = dblLTCGAmount - dblSTCGDTAA;
                        dblSTCGDTAA = 0;
                    }
                }
                else
                {
                    // Zero is written here because row 7 has no balance left for column 7.
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
                }
            }

            // STCGLTCG15LongTermCG
            if (dblLTCG15Amount > 0)
            {
                // Column 8's amount is applied only to rows 5 and 7, with the same explicit-0 else
                // branches as column 7. Row 5's balance at this point has already been cut by
                // columns 4, 3 and 5.
                if (dblSTCGLTCG15 > 0)
                {
                    // Decides whether row 5 can take the whole column-8 amount.
                    if ((dblSTCGLTCG15 >= dblLTCG15Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = dblLTCG15Amount;
                        dblSTCGLTCG15 = dblSTCGLTCG15- dblLTCG15Amount;
                        dblLTCG15Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = dblSTCGLTCG15;
                        dblLTCG15Amount = dblLTCG15Amount - dblSTCGLTCG15;
                       dblSTCGLTCG15 = 0;
                    }
                }
                else
                {
                    // Shows 0 in [5,8] when row 5 has no balance left.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }
                // Row 7 may already be exhausted by columns 4, 3, 5 and 7, in which case the else
                // branch below records 0.
                if (dblSTCGDTAA > 0)
                {
                    if ((dblSTCGDTAA >= dblLTCG15Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblLTCG15Amount;
                        dblSTCGDTAA = dblSTCGDTAA - dblLTCG15Amount;
                        dblLTCG15Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dblSTCGDTAA;
                        dblLTCG15Amount = dblLTCG15Amount - dblSTCGDTAA;
                        dblSTCGDTAA = 0;
                    }
                }
                else
                {
                    // Zero is written because row 7 is exhausted.
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }
            }

            // STCGLTCGPexGSTLTCG
            if (dblLTCGDTAAAmount > 0)
            {
                // Column 9's amount is applied to rows 5 then 6. Column 9 is not cleared by the
                // loop at the top, so when [0,9] is 0 or less this block is skipped and [5,9] and
                // [6,9] keep their previous contents.
                if (dblSTCGLTCG15 > 0)
                {
                    // Row 5's remaining balance is compared with what is left of column 9.
                    if ((dblSTCGLTCG15 >= dblLTCGDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = dblLTCGDTAAAmount;
                        dblSTCGLTCG15 = dblSTCGLTCG15 - dblLTCGDTAAAmount;
                        dblLTCGDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = dblSTCGLTCG15;
                        dblLTCGDTAAAmount = dblLTCGDTAAAmount - dblSTCGLTCG15;
                        dblSTCGLTCG15 = 0;
                    }
                }
                else
                {
                    // An explicit 0 marks that row 5 had nothing left for column 9.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;

                }

                // Row 6 is reached with whatever columns 4, 3, 5 and 7 left.
                if (DblSTCGLTCG20 > 0)
                {
                    if ((DblSTCGLTCG20 >= dblLTCGDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dblLTCGDTAAAmount;
                       DblSTCGLTCG20 = DblSTCGLTCG20- dblLTCGDTAAAmount;
                        dblLTCGDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = DblSTCGLTCG20;
                        dblLTCGDTAAAmount = dblLTCGDTAAAmount - DblSTCGLTCG20;
                       DblSTCGLTCG20= 0;
                    }
                }
                else
                {
                    // An explicit 0 marks that row 6 had nothing left for column 9.
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }
            }

            // STCG 20
            if (dblLTCG20Amount > 0)
            {
                // Column 6 runs last and has no balance > 0 checks. When its amount is positive it
                // writes every one of rows 1, 2, 3, 5, 6 and 7 (never row 4). Example: amount 50
                // with remaining balances row 1 = 20, row 2 = 0, row 3 = 100 gives [1,6] = 20,
                // then [2,6] = 0 with 30 still owed, then [3,6] = 30, and 0 in rows 5, 6 and 7.
                if ((dblSTCGLTCGReal15LongtermCG >= dblLTCG20Amount))
                {
                    // The full column-6 amount fits in row 1's balance, so it is written here and
                    // the amount becomes 0.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblLTCG20Amount;
                    dblSTCGLTCGReal15LongtermCG = dblSTCGLTCGReal15LongtermCG - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    // Row 1 cannot cover the whole amount, so its balance (possibly 0) is written
                    // and subtracted.
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dblSTCGLTCGReal15LongtermCG;
                    dblLTCG20Amount = dblLTCG20Amount - dblSTCGLTCGReal15LongtermCG;
                    dblSTCGLTCGReal15LongtermCG = 0;
                }
                // With the amount already 0, a non-negative balance makes this test true, so [2,6]
                // gets 0 and row 2 is unchanged.
                if ((dblSTCGLTCGLTCG >= dblLTCG20Amount))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblLTCG20Amount;
                    dblSTCGLTCGLTCG = dblSTCGLTCGLTCG - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dblSTCGLTCGLTCG;
                    dblLTCG20Amount = dblLTCG20Amount - dblSTCGLTCGLTCG;
                    dblSTCGLTCGLTCG = 0;
                }
                // Row 3 here holds only what columns 4 and 3 left.
                if ((dblSTCGLTCG30 >= dblLTCG20Amount))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblLTCG20Amount;
                    dblSTCGLTCG30 = dblSTCGLTCG30 - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dblSTCGLTCG30;
                    dblLTCG20Amount = dblLTCG20Amount - dblSTCGLTCG30;
                    dblSTCGLTCG30 = 0;
                }
                // Row 4 is skipped; the next target after row 3 is row 5.
                if ((dblSTCGLTCG15 >= dblLTCG20Amount))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblLTCG20Amount;
                    dblSTCGLTCG15= dblSTCGLTCG15 - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dblSTCGLTCG15;
                    dblLTCG20Amount = dblLTCG20Amount - dblSTCGLTCG15;
                    dblSTCGLTCG15 = 0;
                }
                // Row 6 is reached after the column-4, 3, 5, 7 and 9 blocks have drawn on it.
                if ((DblSTCGLTCG20 >= dblLTCG20Amount))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dblLTCG20Amount;
                    DblSTCGLTCG20 = DblSTCGLTCG20 - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = DblSTCGLTCG20;
                    dblLTCG20Amount = dblLTCG20Amount - DblSTCGLTCG20;
                    DblSTCGLTCG20 = 0;
                }
                // Row 7 is the final target. Any column-6 amount still left is not recorded
                // anywhere.
                if ((dblSTCGDTAA >= dblLTCG20Amount))
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblLTCG20Amount;
                    dblSTCGDTAA = dblSTCGDTAA - dblLTCG20Amount;
                    dblLTCG20Amount = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dblSTCGDTAA;
                    dblLTCG20Amount = dblLTCG20Amount - dblSTCGDTAA;
                    dblSTCGDTAA = 0;
                }
            }

            // Re-reads column 10 from the grid, so what is published are the balances as loaded,
            // not the reduced locals. Row r of column 10 goes to row r + 5, column 1 of
            // sprCurrYearSetoff_Sheet1. Rows 1 to 7 map to rows 6 to 12, and each value is also
            // shown as text in a matching box.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            // Conversions.ToString formats the double from Conversion.Val, so a blank or
            // non-numeric cell shows as "0".
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            // Row 4 maps to current-year row 9 and txtSTCGDTAARate. The other method does not
            // publish this row.
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            // Row 7 maps to current-year row 12 and txtLTCGDTAARate. This pair is also published
            // only by CGSetOff.
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }

        /// <summary>
        /// A reduced set-off over four row-0 amounts (columns 3, 5, 7 and 8) and four column-10
        /// balances (rows 1, 3, 5 and 6). It runs the blocks in the order column 3, 5, 7, 8. The
        /// same greedy pattern as CGSetOff writes each applied portion into [row, column] and
        /// reduces both sides. It then publishes column 10 of rows 1, 2, 3, 5 and 6 to the
        /// current-year grid and text boxes.
        /// </summary>
        private void CGSetOff21062023()
        {
            //Current year Profits and Gains of Capital Asset
            double STCGReal15LongtermCGAmt = 0, STCGLTCG30Amt = 0,
                STCGLTCGLTCGREALAmt = 0, STCGLTCG15Amt = 0;

            // STGC
            double dblSTGCAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            // Columns 4, 6 and 9 of row 0 are not read here, so their blocks do not exist in this
            // method.
            double dblSTGCDTAAAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            // LTCG
            double dblLTCGAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            // As in CGSetOff, Conversion.Val turns a blank cell into 0, which skips the matching
            // block.
            double dblLTCG15Amount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);

            int i = 0;

            // Blanks the same five result columns as CGSetOff, so columns 6 and 9 of rows 1 to 7
            // keep any earlier values.
            for (i = 1; i <= 7; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
            }

            // Row 1's balance goes into STCGReal15LongtermCGAmt. Rows 2, 4 and 7 are never loaded,
            // so no amount in this method is ever set against them.
            STCGReal15LongtermCGAmt = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            // Row 3's balance goes into STCGLTCGLTCGREALAmt.
            STCGLTCGLTCGREALAmt = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            // STCGLTCG30Amt is loaded from row 6, not row 3 as the similarly named balance in
            // CGSetOff is. Every cell this local feeds is in row 6.
            STCGLTCG30Amt = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            // Row 5's balance goes into STCGLTCG15Amt.
            STCGLTCG15Amt= Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);


            //1) STCG
            if (dblSTGCAmount > 0)
            {
                // Column 3 goes to row 3 first, then rows 6 and 5. Only the row-3 step lacks the
                // amount guard, and it is the first step, so the amount is still positive when it
                // runs.
                if (STCGLTCGLTCGREALAmt > 0)
                {
                    // Row 3 can cover all of column 3, so the whole amount is applied and nothing
                    // is left for rows 6 and 5.
                    if ((STCGLTCGLTCGREALAmt >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dblSTGCAmount;
                        STCGLTCGLTCGREALAmt = STCGLTCGLTCGREALAmt - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = STCGLTCGLTCGREALAmt;
                        dblSTGCAmount = dblSTGCAmount - STCGLTCGLTCGREALAmt;
                        STCGLTCGLTCGREALAmt = 0;
                    }
                }
                // Example: column 3 = 80, row 3 = 50, row 6 = 20, row 5 = 100 gives [3,3] = 50,
                // [6,3] = 20, [5,3] = 10, leaving row 5 with 90.
                if (dblSTGCAmount > 0 && STCGLTCG30Amt > 0)
                {
                    if ((STCGLTCG30Amt >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dblSTGCAmount;
                        STCGLTCG30Amt = STCGLTCG30Amt - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = STCGLTCG30Amt;
                        dblSTGCAmount = dblSTGCAmount - STCGLTCG30Amt;
                        STCGLTCG30Amt = 0;
                    }
                }
                // Row 5 is the last stop for column 3. A remainder beyond its balance is dropped.
                if (dblSTGCAmount > 0 && STCGLTCG15Amt > 0)
                {
                    if ((STCGLTCG15Amt >= dblSTGCAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dblSTGCAmount;
                        STCGLTCG15Amt = STCGLTCG15Amt - dblSTGCAmount;
                        dblSTGCAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = STCGLTCG15Amt;
                        dblSTGCAmount = dblSTGCAmount - STCGLTCG15Amt;
                        STCGLTCG15Amt = 0;
                    }
                }
            }

            // 2) STCGLTCGLTCGREAL
            if (dblSTGCDTAAAmount > 0)
            {

                // Column 5 goes to row 6, then row 1, then row 5. Row 6 may already have been
                // reduced by column 3 above.
                if (dblSTGCDTAAAmount > 0 && STCGLTCG30Amt > 0)
                {
                    if ((STCGLTCG30Amt >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dblSTGCDTAAAmount;
                        STCGLTCG30Amt = STCGLTCG30Amt - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = STCGLTCG30Amt;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - STCGLTCG30Amt;
                        STCGLTCG30Amt = 0;
                    }
                }

                // This step has no amount guard. If row 6 absorbed all of column 5, a positive
                // row-1 balance still causes [1,5] to be set to 0.
                if (STCGReal15LongtermCGAmt > 0)
                {
                    if ((STCGReal15LongtermCGAmt >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dblSTGCDTAAAmount;
                        STCGReal15LongtermCGAmt = STCGReal15LongtermCGAmt - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = STCGReal15LongtermCGAmt;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - STCGReal15LongtermCGAmt;
                        STCGReal15LongtermCGAmt = 0;
                    }
                }
                // Row 5 gets only the column-5 amount that rows 6 and 1 could not absorb.
                if (dblSTGCDTAAAmount > 0 && STCGLTCG15Amt > 0)
                {
                    if ((STCGLTCG15Amt >= dblSTGCDTAAAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = dblSTGCDTAAAmount;
                        STCGLTCG15Amt = STCGLTCG15Amt - dblSTGCDTAAAmount;
                        dblSTGCDTAAAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = STCGLTCG15Amt;
                        dblSTGCDTAAAmount = dblSTGCDTAAAmount - STCGLTCG15Amt;
                        STCGLTCG15Amt = 0;
                    }
                }
            }

            //3) STCGLTCG30PexRealLtCG
            if (dblLTCGAmount > 0)
            {
                // Column 7 is applied to row 6 alone. [7,7] stays blank from the clearing loop.
                // When row 6 has nothing left, an explicit 0 is written instead.
                if (STCGLTCG30Amt > 0)
                {
                    // Compares what columns 3 and 5 left in row 6 against the column-7 amount.
                    if ((STCGLTCG30Amt >= dblLTCGAmount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dblLTCGAmount;
                        STCGLTCG30Amt = STCGLTCG30Amt - dblLTCGAmount;
                        dblLTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = STCGLTCG30Amt;
                        dblLTCGAmount = dblLTCGAmount - STCGLTCG30Amt;
                        STCGLTCG30Amt = 0;
                    }
                }
                else
                {
                    // Writes 0 when row 6 is exhausted, so the cell does not stay blank.
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }
            }

            //4) LTCGLTCG15
            if (dblLTCG15Amount > 0)
            {
                // Column 8 is applied to row 5 alone, using what columns 3 and 5 left. A
                // non-positive balance produces an explicit 0 in [5,8].
                if (STCGLTCG15Amt > 0)
                {
                    if ((STCGLTCG15Amt >= dblLTCG15Amount))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = dblLTCG15Amount;
                        STCGLTCG15Amt = STCGLTCG15Amt - dblLTCG15Amount;
                        dblLTCG15Amount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = STCGLTCG15Amt;
                        dblLTCG15Amount = dblLTCG15Amount - STCGLTCG15Amt;
                        STCGLTCG15Amt = 0;
                    }
                }
                else
                {
                    // Writes 0 when row 5 is exhausted, so the cell does not stay blank.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }
            }

            // Publishes column 10 of rows 1, 2, 3, 5 and 6, re-read from the grid, to current-year
            // rows 6, 7, 8, 10 and 11 and their text boxes. Current-year rows 9 and 12,
            // txtSTCGDTAARate and txtLTCGDTAARate are not touched, so they keep whatever an
            // earlier run left.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value=Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));

        }


        /// <summary>
        /// Handles the Advance event of sprSchUD. When the event reports forward movement, it
        /// appends one empty row so the user can continue entering data; backward advances add
        /// nothing.
        /// </summary>
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                // Increasing RowCount by one keeps the existing rows and adds a single new row at
                // the end.
                sprSchUD_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Handles the Advance event of sprSch10AA the same way: each forward advance grows
        /// sprSch10AA_Sheet1 by exactly one row, and a backward advance leaves the row count
        /// unchanged.
        /// </summary>
        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                // Each forward advance adds one row, so repeated advances keep lengthening the
                // sheet.
                sprSch10AA_Sheet1.RowCount += 1;
            }
        }
    }
}
