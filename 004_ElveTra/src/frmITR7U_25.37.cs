/*
 * Allocates loss amounts from the first row of the sprCGSetOffLOsses_Sheet1 grid against nine
 * balances held in column 12 of rows 1 to 9, and writes how much of each loss each balance absorbs
 * back into the grid. CGSetOff reads the losses and balances into locals and blanks the result
 * area. It then works through the loss columns one after another in a fixed order, and each column
 * drains the same shared balances greedily in its own fixed priority order, so a balance used up
 * by an earlier column is no longer there for later ones. An option row keyed STCGApp in
 * TPITRMod1.dtOption picks one of two nearly identical branches, which differ only in where BF92FY
 * sits in the orders for columns 5, 4 and 3. After all allocation is done,
 * sprCurrYearSetoff_Change is called so that handler runs against the newly written cells.
 */
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Takes no parameters and returns nothing: all input comes from grid cells and the option
        /// table, and all output goes back into grid cells. The inputs it reads, row 0 and column
        /// 12, are never written here, so a repeated call starts from the same figures. Every
        /// allocation step below follows one pattern. If the balance covers the remaining loss, the
        /// remaining loss is written to the cell, subtracted from the balance, and the loss is set
        /// to 0. Otherwise the whole balance is written, subtracted from the loss, and the balance
        /// is set to 0. Example: a loss of 500 against balances of 300 and then 400 writes 300 and
        /// 200, leaving the balances at 0 and 200.
        /// </summary>
        private void CGSetOff()
        {
            // Working copies of the nine balances from column 12. Each is lowered as losses are
            // absorbed, and the lowered value carries over from one loss column to the next, but
            // it is never written back to column 12. Rows read: BF81FY row 1, BF82FY row 2, BF83FY
            // row 3, BF92FY row 4, BF91FY row 5, BLTCGCurr row 6, BG9FY row 7, BG10FY row 8,
            // BLTCGEACurr row 9.
            double BF81FY = 0;
            double BF82FY = 0;
            double BF83FY = 0;
            double BF92FY = 0;
            double BF91FY = 0;
            double BG10FY = 0;
            double BG9FY = 0;
            double BLTCGCurr = 0;
            double BLTCGEACurr = 0;

            // Remaining amount of each loss, where LossColN comes from row 0, column N. Each one
            // is driven toward 0 as balances absorb it. Whatever is left after its block is
            // dropped, because nothing writes the leftover anywhere. So the figures a block writes
            // into its column always add up to the original loss minus that leftover.
            double LossCol3 = 0;
            double LossCol4 = 0;
            double LossCol5 = 0;
            double LossCol6 = 0;
            double LossCol7 = 0;
            double LossCol8 = 0;
            double LossCol9 = 0;
            double LossCol10 = 0;
            double LossCol11 = 0;

            // Conversion.Val reads the leading numeric part of the value, so blank or non-numeric
            // text reads as 0. A loss of 0 or below fails its block's > 0 test, and that whole
            // column is then skipped, leaving its result cells as the clearing loop left them.
            LossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            LossCol4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            LossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            LossCol6 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            LossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            LossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            LossCol9 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            LossCol10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            LossCol11 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            // Blanks rows 1 to 9 before allocating, so cells that no step writes in this call show
            // empty rather than a figure from an earlier call. The loop clears columns 3, 4, 5 and
            // 7 to 11. Column 12 is not cleared because it holds the balances read just below.
            for (int RowIndex = 1; RowIndex <= 9; RowIndex++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowIndex, 11].Text = "";
            }
            BF81FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);

            BF82FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);

            BF83FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);

            BF92FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);

            BF91FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);

            // BLTCGCurr, from row 6, sits between the BF rows and the BG rows of column 12. Its
            // position in each column's drain order below is set by code order alone, not by its
            // row number.
            BLTCGCurr = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);

            BG9FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);

            BG10FY = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);

            BLTCGEACurr = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            // Text form of the option flag. It must convert to a boolean further down, or the
            // conversion throws before any allocation happens.
            string STCGApp;
            // DataTable.Select with this filter returns the matching rows as an array. The filter
            // is evaluated twice, once to test for a match and once to read it. If several rows
            // match, only the first one's KeyValue is used.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                STCGApp = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                // With no option row present, the default is the text "False", so the else branch
                // below runs.
                STCGApp = "False";
            }
            // Conversions.ToBoolean turns the text into a boolean and throws InvalidCastException
            // on text it cannot interpret. True runs the first branch, which places BF92FY earlier
            // in the drain orders for columns 5, 4 and 3. From column 6 onward, both branches run
            // the same code in the same order.
            if (Conversions.ToBoolean(STCGApp))
            {
                // Column 5 is allocated first in this branch, so it gets the first claim on every
                // balance. Its order is BF92FY, BF82FY, BG10FY, BF81FY, BG9FY, BLTCGCurr, BF91FY,
                // BLTCGEACurr, and BF83FY is never offered to this column. Each step is gated only
                // by its balance being positive, not by LossCol5. So once the loss reaches 0,
                // every later positive balance still enters its step, passes the >= test against 0
                // and gets a 0 written to its cell while staying unchanged.
                if (LossCol5 > 0)
                {
                    // Example: LossCol5 = 1000, BF92FY = 400, BF82FY = 1500. This step writes 400
                    // and leaves LossCol5 = 600 and BF92FY = 0. The next step writes 600, leaving
                    // BF82FY = 900 and LossCol5 = 0. Every later positive balance then gets 0
                    // written in this column.
                    if (BF92FY > 0)
                    {
                        // The >= test sends an exact match down this path. For example, a balance
                        // of 500 against a loss of 500 writes 500 and leaves both the balance and
                        // the loss at 0.
                        if (BF92FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LossCol5;
                            BF92FY = BF92FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = BF92FY;
                            LossCol5 = LossCol5 - BF92FY;
                            BF92FY = 0;
                        }
                    }
                    // Runs second in this branch, so BF82FY only absorbs what BF92FY could not
                    // cover. If BF92FY took the whole loss, BF82FY keeps its full amount and its
                    // cell gets 0.
                    if (BF82FY > 0)
                    {
                        if (BF82FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossCol5;
                            BF82FY = BF82FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = BF82FY;
                            LossCol5 = LossCol5 - BF82FY;
                            BF82FY = 0;
                        }
                    }
                    // BG10FY is offered to almost every loss column, so whatever column 5 takes
                    // from it here lowers what columns 4, 3, 6, 8, 9, 11 and 7 can draw from it
                    // later.
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LossCol5;
                            BG10FY = BG10FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = BG10FY;
                            LossCol5 = LossCol5 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    if (BF81FY > 0)
                    {
                        if (BF81FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossCol5;
                            BF81FY = BF81FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = BF81FY;
                            LossCol5 = LossCol5 - BF81FY;
                            BF81FY = 0;
                        }
                    }
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LossCol5;
                            BG9FY = BG9FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = BG9FY;
                            LossCol5 = LossCol5 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    // BLTCGCurr is offered to every loss column except column 8. An amount
                    // absorbed here is gone from all the later column blocks that draw on it.
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LossCol5;
                            BLTCGCurr = BLTCGCurr - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = BLTCGCurr;
                            LossCol5 = LossCol5 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    // BF91FY is near the end of this column's order, so it is only reached with a
                    // positive loss after every balance ahead of it is exhausted.
                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = LossCol5;
                            BF91FY = BF91FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = BF91FY;
                            LossCol5 = LossCol5 - BF91FY;
                            BF91FY = 0;
                        }
                    }
                    // Last source for column 5. Any loss still above 0 after this step stays in
                    // LossCol5 and is not written anywhere.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LossCol5;
                            BLTCGEACurr = BLTCGEACurr - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = BLTCGEACurr;
                            LossCol5 = LossCol5 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                }
                // Column 4 runs second and sees only what column 5 left behind in each balance.
                // Its order here is BF83FY, BF92FY, BG10FY, BF81FY, BG9FY, BLTCGCurr, BF91FY,
                // BLTCGEACurr, and BF82FY is never offered. Some steps also require LossCol4 > 0,
                // so once the loss is settled, those cells stay blank from the clearing loop. The
                // steps gated on the balance alone write 0 instead.
                if (LossCol4 > 0)
                {
                    // Example: column 5 took 300 of BF92FY = 500, so BF92FY arrives here at 200.
                    // With LossCol4 = 700 and BF83FY = 450, this step writes 450, leaving BF83FY =
                    // 0 and the loss at 250. The next step writes 200, leaving BF92FY = 0 and the
                    // loss at 50, which BG10FY or later balances then take.
                    if (BF83FY > 0)
                    {
                        if (BF83FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LossCol4;
                            BF83FY = BF83FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = BF83FY;
                            LossCol4 = LossCol4 - BF83FY;
                            BF83FY = 0;
                        }
                    }

                    // BF92FY comes second for column 4 in this branch. In the else branch it moves
                    // to sixth, after BLTCGCurr.
                    if (BF92FY > 0)
                    {
                        if (BF92FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LossCol4;
                            BF92FY = BF92FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BF92FY;
                            LossCol4 = LossCol4 - BF92FY;
                            BF92FY = 0;
                        }
                    }

                    // The extra LossCol4 > 0 test skips this step once the loss is settled, so
                    // cell [8,4] stays blank rather than showing 0.
                    if (LossCol4 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LossCol4;
                            BG10FY = BG10FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BG10FY;
                            LossCol4 = LossCol4 - BG10FY;
                            BG10FY = 0;
                        }
                    }

                    // Gated by the balance only, so a loss already settled still writes 0 to cell
                    // [1,4] whenever BF81FY is positive.
                    if (BF81FY > 0)
                    {
                        if (BF81FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LossCol4;
                            BF81FY = BF81FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = BF81FY;
                            LossCol4 = LossCol4 - BF81FY;
                            BF81FY = 0;
                        }
                    }

                    if (LossCol4 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LossCol4;
                            BG9FY = BG9FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BG9FY;
                            LossCol4 = LossCol4 - BG9FY;
                            BG9FY = 0;
                        }
                    }

                    // With LossCol4 already at 0, this step is skipped and BLTCGCurr keeps its
                    // full remainder for columns 3, 6, 10, 9, 11 and 7.
                    if (LossCol4 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LossCol4;
                            BLTCGCurr = BLTCGCurr - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = BLTCGCurr;
                            LossCol4 = LossCol4 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }

                    // No loss test here, so a positive BF91FY gets 0 written to cell [5,4] even
                    // after the column is fully absorbed.
                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LossCol4;
                            BF91FY = BF91FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = BF91FY;
                            LossCol4 = LossCol4 - BF91FY;
                            BF91FY = 0;
                        }
                    }

                    // Last source for column 4. Any remaining LossCol4 is not carried to another
                    // column or written anywhere.
                    if (LossCol4 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LossCol4;
                            BLTCGEACurr = BLTCGEACurr - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BLTCGEACurr;
                            LossCol4 = LossCol4 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }

                }

                // Column 3 runs third and sees the balances left by columns 5 and 4. Its order
                // here is BF83FY, BF92FY, BF82FY, BG10FY, BG9FY, BLTCGCurr, BF91FY, BLTCGEACurr,
                // and BF81FY is never offered. As in column 4, only some steps repeat the loss
                // test, so a settled loss leaves some cells blank and writes 0 into others.
                if (LossCol3 > 0)
                {
                    // Example: column 4 used all of BF83FY, so it is 0 now and this step is
                    // skipped, leaving cell [3,3] blank. With LossCol3 = 800, BF92FY = 100 and
                    // BF82FY = 900, the next steps write 100 and 700, leaving BF82FY = 200.
                    if (BF83FY > 0)
                    {
                        if (BF83FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = LossCol3;
                            BF83FY = BF83FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = BF83FY;
                            LossCol3 = LossCol3 - BF83FY;
                            BF83FY = 0;
                        }
                    }

                    // In the else branch, BF92FY moves from second to sixth for column 3 as well,
                    // just ahead of BF91FY.
                    if (BF92FY > 0)
                    {
                        if (BF92FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LossCol3;
                            BF92FY = BF92FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = BF92FY;
                            LossCol3 = LossCol3 - BF92FY;
                            BF92FY = 0;
                        }
                    }

                    // BF82FY reaches this column with whatever column 5 left, since column 4 never
                    // draws on it.
                    if (BF82FY > 0)
                    {
                        if (BF82FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = LossCol3;
                            BF82FY = BF82FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = BF82FY;
                            LossCol3 = LossCol3 - BF82FY;
                            BF82FY = 0;
                        }
                    }

                    if (LossCol3 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LossCol3;
                            BG10FY = BG10FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = BG10FY;
                            LossCol3 = LossCol3 - BG10FY;
                            BG10FY = 0;
                        }
                    }

                    // Once LossCol3 is 0, this step and the other loss-tested steps below leave
                    // their cells blank, so only the balance-only steps write zeros.
                    if (LossCol3 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LossCol3;
                            BG9FY = BG9FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = BG9FY;
                            LossCol3 = LossCol3 - BG9FY;
                            BG9FY = 0;
                        }
                    }

                    if (LossCol3 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LossCol3;
                            BLTCGCurr = BLTCGCurr - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = BLTCGCurr;
                            LossCol3 = LossCol3 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }

                    // Gated by the balance only, so a settled loss writes 0 to cell [5,3] when
                    // BF91FY is still positive.
                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = LossCol3;
                            BF91FY = BF91FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = BF91FY;
                            LossCol3 = LossCol3 - BF91FY;
                            BF91FY = 0;
                        }
                    }

                    // Final source for column 3. Whatever LossCol3 still holds afterward is
                    // dropped.
                    if (LossCol3 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LossCol3;
                            BLTCGEACurr = BLTCGEACurr - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = BLTCGEACurr;
                            LossCol3 = LossCol3 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }

                }

                // Column 6 is allocated fourth and uses the same order in both branches: BF83FY,
                // BG10FY, BF82FY, BF81FY, BG9FY, BLTCGCurr, BF91FY, BLTCGEACurr. BF92FY is never
                // offered. Every step repeats the LossCol6 > 0 test, so once the loss is settled,
                // none of the remaining cells in this column are written.
                if (LossCol6 > 0)
                {
                    // On the first step, the LossCol6 > 0 half always holds, because the enclosing
                    // test already required it. Only the balance test decides whether this step
                    // runs.
                    if (LossCol6 > 0 && BF83FY > 0)
                    {
                        if (BF83FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LossCol6;
                            BF83FY = BF83FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = BF83FY;
                            LossCol6 = LossCol6 - BF83FY;
                            BF83FY = 0;
                        }
                    }
                    // BG10FY comes second here, ahead of BF82FY, which is a different order from
                    // the earlier columns, where BF82FY (when offered) precedes BG10FY.
                    if (LossCol6 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LossCol6;
                            BG10FY = BG10FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = BG10FY;
                            LossCol6 = LossCol6 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF82FY > 0)
                    {
                        if (BF82FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LossCol6;
                            BF82FY = BF82FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = BF82FY;
                            LossCol6 = LossCol6 - BF82FY;
                            BG10FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF81FY > 0)
                    {
                        if (BF81FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LossCol6;
                            BF81FY = BF81FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = BF81FY;
                            LossCol6 = LossCol6 - BF81FY;
                            BF81FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LossCol6;
                            BG9FY = BG9FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = BG9FY;
                            LossCol6 = LossCol6 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    // Example: LossCol6 = 400 reaches this step with only BLTCGCurr = 150 left
                    // positive. The step writes 150 to cell [6,6] and passes 250 on to BF91FY and
                    // then BLTCGEACurr.
                    if (LossCol6 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LossCol6;
                            BLTCGCurr = BLTCGCurr - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = BLTCGCurr;
                            LossCol6 = LossCol6 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF91FY > 0)
                    {
                        if (BF91FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LossCol6;
                            BF91FY = BF91FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = BF91FY;
                            LossCol6 = LossCol6 - BF91FY;
                            BF91FY = 0;
                        }
                    }
                    // Last source for column 6. A leftover LossCol6 is dropped.
                    if (LossCol6 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LossCol6;
                            BLTCGEACurr = BLTCGEACurr - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = BLTCGEACurr;
                            LossCol6 = LossCol6 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                }

                // Column 8 draws on only three balances, BG10FY, BG9FY and BLTCGEACurr, in that
                // order. Unlike the blocks above, each step has an else that writes 0 when the
                // balance is 0 or less. So whenever LossCol8 is positive, rows 8, 7 and 9 of this
                // column all get a figure, and the other rows stay blank.
                if (LossCol8 > 0)
                {
                    // Example: BG10FY is already 0 from earlier columns, BG9FY = 250, BLTCGEACurr
                    // = 1000 and LossCol8 = 600. Cell [8,8] gets 0, [7,8] gets 250 and [9,8] gets
                    // 350, leaving BLTCGEACurr = 650 for columns 10, 9 and 7.
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LossCol8;
                            BG10FY = BG10FY - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = BG10FY;
                            LossCol8 = LossCol8 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        // The balance is used up or was never positive, so the cell shows 0
                        // instead of staying blank, and LossCol8 passes on unchanged to BG9FY.
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LossCol8;
                            BG9FY = BG9FY - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = BG9FY;
                            LossCol8 = LossCol8 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    // Last of the three sources. A leftover LossCol8 is dropped.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LossCol8;
                            BLTCGEACurr = BLTCGEACurr - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = BLTCGEACurr;
                            LossCol8 = LossCol8 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // Column 10 runs before column 9 and draws on BG9FY, BLTCGCurr and BLTCGEACurr, in
                // that order, writing to rows 7, 6 and 9. As in column 8, a balance of 0 or less
                // gets an explicit 0 in its cell.
                if (LossCol10 > 0)
                {
                    // Example: LossCol10 = 500, BG9FY = 0, BLTCGCurr = 200, BLTCGEACurr = 650.
                    // Cell [7,10] gets 0, [6,10] gets 200 and [9,10] gets 300, leaving BLTCGEACurr
                    // = 350.
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LossCol10;
                            BG9FY = BG9FY - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = BG9FY;
                            LossCol10 = LossCol10 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LossCol10;
                            BLTCGCurr = BLTCGCurr - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = BLTCGCurr;
                            LossCol10 = LossCol10 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    // Because column 10 runs first, anything it takes from BLTCGCurr or
                    // BLTCGEACurr is no longer there when column 9 draws on the same two balances.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LossCol10;
                            BLTCGEACurr = BLTCGEACurr - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = BLTCGEACurr;
                            LossCol10 = LossCol10 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // Column 9 draws on BG10FY, BLTCGCurr and BLTCGEACurr, in that order, writing to
                // rows 8, 6 and 9. Both BLTCGCurr and BLTCGEACurr may already have been lowered by
                // column 10 just above.
                if (LossCol9 > 0)
                {
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LossCol9;
                            BG10FY = BG10FY - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = BG10FY;
                            LossCol9 = LossCol9 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    // After column 10, BLTCGCurr is often already 0. In that case this else writes
                    // 0 to cell [6,9] and the whole remaining loss moves on to BLTCGEACurr.
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LossCol9;
                            BLTCGCurr = BLTCGCurr - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = BLTCGCurr;
                            LossCol9 = LossCol9 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    // Last source for column 9. A leftover LossCol9 is dropped.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LossCol9;
                            BLTCGEACurr = BLTCGEACurr - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = BLTCGEACurr;
                            LossCol9 = LossCol9 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // Column 11 draws on BG10FY, BG9FY and BLTCGCurr, in that order, writing to rows
                // 8, 7 and 6. BLTCGEACurr is never offered to this column. A balance of 0 or less
                // gets an explicit 0 in its cell.
                if (LossCol11 > 0)
                {
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LossCol11;
                            BG10FY = BG10FY - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = BG10FY;
                            LossCol11 = LossCol11 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    // Example: LossCol11 = 300, BG10FY = 120 and BG9FY = 500 after the earlier
                    // columns. Cell [8,11] gets 120, [7,11] gets 180, leaving BG9FY = 320 for
                    // column 7.
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LossCol11;
                            BG9FY = BG9FY - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = BG9FY;
                            LossCol11 = LossCol11 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    // Last source for column 11. A leftover LossCol11 is dropped.
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LossCol11;
                            BLTCGCurr = BLTCGCurr - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = BLTCGCurr;
                            LossCol11 = LossCol11 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }

                }



                // Column 7 runs last, so it only sees what every other column left. Its order is
                // BF83FY, BF82FY, BG10FY, BF81FY, BG9FY, BLTCGCurr, BF92FY, BLTCGEACurr, and
                // BF91FY is never offered. None of the eight steps has a balance or loss test, so
                // each one always writes a value to its cell.
                if (LossCol7 > 0)
                {
                    // Example: LossCol7 = 300, BF83FY = 0, BF82FY = 100, BG10FY = 500. At [3,7],
                    // the test 0 >= 300 fails, so 0 is written and the loss stays 300. At [2,7],
                    // 100 is written and the loss drops to 200. At [8,7], 200 is written and
                    // BG10FY drops to 300, settling the loss. With non-negative balances, the
                    // remaining five cells then get 0.
                    if (BF83FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LossCol7;
                        BF83FY = BF83FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = BF83FY;
                        LossCol7 = LossCol7 - BF83FY;
                        BF83FY = 0;
                    }

                    if (BF82FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LossCol7;
                        BF82FY = BF82FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = BF82FY;
                        LossCol7 = LossCol7 - BF82FY;
                        BF82FY = 0;
                    }

                    if (BG10FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LossCol7;
                        BG10FY = BG10FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = BG10FY;
                        LossCol7 = LossCol7 - BG10FY;
                        BG10FY = 0;
                    }

                    // Once LossCol7 is 0, this test reduces to BF81FY >= 0, so a non-negative
                    // balance writes 0 here and stays unchanged.
                    if (BF81FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LossCol7;
                        BF81FY = BF81FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = BF81FY;
                        LossCol7 = LossCol7 - BF81FY;
                        BF81FY = 0;
                    }
                    if (BG9FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LossCol7;
                        BG9FY = BG9FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = BG9FY;
                        LossCol7 = LossCol7 - BG9FY;
                        BG9FY = 0;
                    }

                    // With the loss still positive and BLTCGCurr already 0, the else path writes 0
                    // and leaves LossCol7 unchanged for BF92FY and BLTCGEACurr.
                    if (BLTCGCurr >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LossCol7;
                        BLTCGCurr = BLTCGCurr - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = BLTCGCurr;
                        LossCol7 = LossCol7 - BLTCGCurr;
                        BLTCGCurr = 0;
                    }

                    // BF92FY is second to last for column 7 in both branches, after BLTCGCurr.
                    if (BF92FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LossCol7;
                        BF92FY = BF92FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = BF92FY;
                        LossCol7 = LossCol7 - BF92FY;
                        BF92FY = 0;
                    }
                    // Final step of the first branch. A leftover LossCol7 is dropped, and the
                    // reduced balances are never written back.
                    if (BLTCGEACurr >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LossCol7;
                        BLTCGEACurr = BLTCGEACurr - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = BLTCGEACurr;
                        LossCol7 = LossCol7 - BLTCGEACurr;
                        BLTCGEACurr = 0;
                    }
                }

            }
            else
            {
                // Branch taken when the flag is false or missing. Column 5 still goes first, but
                // its order is BF82FY, BG10FY, BF81FY, BG9FY, BLTCGCurr, BF92FY, BF91FY,
                // BLTCGEACurr, so BF92FY drops from first to sixth. With LossCol5 = 1000, BF92FY =
                // 400 and BF82FY = 1500, BF82FY now absorbs all 1000, leaving 500. BF92FY keeps
                // its 400 for columns 4 and 3, and its cell gets 0 because it is positive when
                // reached.
                if (LossCol5 > 0)
                {
                    // First source for column 5 in this branch. BF83FY is still never offered to
                    // column 5.
                    if (BF82FY > 0)
                    {
                        if (BF82FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossCol5;
                            BF82FY = BF82FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = BF82FY;
                            LossCol5 = LossCol5 - BF82FY;
                            BF82FY = 0;
                        }
                    }

                    // Gated by the balance only, as in the first branch, so a settled LossCol5
                    // still writes 0 into cell [8,5] when BG10FY is positive.
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LossCol5;
                            BG10FY = BG10FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = BG10FY;
                            LossCol5 = LossCol5 - BG10FY;
                            BG10FY = 0;
                        }
                    }

                    if (BF81FY > 0)
                    {
                        if (BF81FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossCol5;
                            BF81FY = BF81FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = BF81FY;
                            LossCol5 = LossCol5 - BF81FY;
                            BF81FY = 0;
                        }
                    }
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LossCol5;
                            BG9FY = BG9FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = BG9FY;
                            LossCol5 = LossCol5 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    // Example: LossCol5 reaches this step at 250 with BLTCGCurr = 100. The step
                    // writes 100, leaving the loss at 150 for BF92FY, then BF91FY, then
                    // BLTCGEACurr.
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LossCol5;
                            BLTCGCurr = BLTCGCurr - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = BLTCGCurr;
                            LossCol5 = LossCol5 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }

                    // BF92FY comes sixth here rather than first, so it only absorbs what the five
                    // balances ahead of it could not cover.
                    if (BF92FY > 0)
                    {
                        if (BF92FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LossCol5;
                            BF92FY = BF92FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = BF92FY;
                            LossCol5 = LossCol5 - BF92FY;
                            BF92FY = 0;
                        }
                    }

                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = LossCol5;
                            BF91FY = BF91FY - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = BF91FY;
                            LossCol5 = LossCol5 - BF91FY;
                            BF91FY = 0;
                        }
                    }
                    // Last source for column 5 in this branch. A leftover LossCol5 is dropped.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol5)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LossCol5;
                            BLTCGEACurr = BLTCGEACurr - LossCol5;
                            LossCol5 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = BLTCGEACurr;
                            LossCol5 = LossCol5 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                }
                // Column 4 in this branch uses the order BF83FY, BG10FY, BF81FY, BG9FY, BLTCGCurr,
                // BF92FY, BF91FY, BLTCGEACurr. BF92FY moves from second to sixth, and BF82FY is
                // still never offered. The mix of loss-tested and balance-only steps matches the
                // first branch, so the same cells stay blank or get 0 once the loss is settled.
                if (LossCol4 > 0)
                {
                    // Example: LossCol4 = 600, BF83FY = 200, BG10FY = 1000. This step writes 200
                    // and leaves BF83FY = 0 and the loss at 400. BG10FY then takes the 400,
                    // leaving 600 and settling the column.
                    if (BF83FY > 0)
                    {
                        if (BF83FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LossCol4;
                            BF83FY = BF83FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = BF83FY;
                            LossCol4 = LossCol4 - BF83FY;
                            BF83FY = 0;
                        }
                    }

                    if (LossCol4 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LossCol4;
                            BG10FY = BG10FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BG10FY;
                            LossCol4 = LossCol4 - BG10FY;
                            BG10FY = 0;
                        }
                    }

                    if (BF81FY > 0)
                    {
                        if (BF81FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LossCol4;
                            BF81FY = BF81FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = BF81FY;
                            LossCol4 = LossCol4 - BF81FY;
                            BF81FY = 0;
                        }
                    }

                    if (LossCol4 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LossCol4;
                            BG9FY = BG9FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BG9FY;
                            LossCol4 = LossCol4 - BG9FY;
                            BG9FY = 0;
                        }
                    }

                    if (LossCol4 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LossCol4;
                            BLTCGCurr = BLTCGCurr - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = BLTCGCurr;
                            LossCol4 = LossCol4 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }

                    // BF92FY is reached only after BLTCGCurr in this branch. Whatever it keeps is
                    // then offered to column 3, and column 7 offers it again near the end.
                    if (BF92FY > 0)
                    {
                        if (BF92FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LossCol4;
                            BF92FY = BF92FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BF92FY;
                            LossCol4 = LossCol4 - BF92FY;
                            BF92FY = 0;
                        }
                    }

                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LossCol4;
                            BF91FY = BF91FY - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = BF91FY;
                            LossCol4 = LossCol4 - BF91FY;
                            BF91FY = 0;
                        }
                    }

                    // Last source for column 4 in this branch. A leftover LossCol4 is dropped.
                    if (LossCol4 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol4)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LossCol4;
                            BLTCGEACurr = BLTCGEACurr - LossCol4;
                            LossCol4 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BLTCGEACurr;
                            LossCol4 = LossCol4 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }

                }

                // Column 3 in this branch uses the order BF83FY, BF82FY, BG10FY, BG9FY, BLTCGCurr,
                // BF92FY, BF91FY, BLTCGEACurr. BF92FY moves from second to sixth, and BF81FY is
                // still never offered.
                if (LossCol3 > 0)
                {
                    // Example: column 4 left BF83FY = 50. With LossCol3 = 300, this step writes 50
                    // and passes 250 on, which BF82FY takes next if it still holds at least that
                    // much.
                    if (BF83FY > 0)
                    {
                        if (BF83FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = LossCol3;
                            BF83FY = BF83FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = BF83FY;
                            LossCol3 = LossCol3 - BF83FY;
                            BF83FY = 0;
                        }
                    }

                    if (BF82FY > 0)
                    {
                        if (BF82FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = LossCol3;
                            BF82FY = BF82FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = BF82FY;
                            LossCol3 = LossCol3 - BF82FY;
                            BF82FY = 0;
                        }
                    }

                    if (LossCol3 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LossCol3;
                            BG10FY = BG10FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = BG10FY;
                            LossCol3 = LossCol3 - BG10FY;
                            BG10FY = 0;
                        }
                    }

                    if (LossCol3 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LossCol3;
                            BG9FY = BG9FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = BG9FY;
                            LossCol3 = LossCol3 - BG9FY;
                            BG9FY = 0;
                        }
                    }

                    if (LossCol3 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LossCol3;
                            BLTCGCurr = BLTCGCurr - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = BLTCGCurr;
                            LossCol3 = LossCol3 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }

                    // Sixth for column 3 in this branch, so BF92FY comes after the BG balances and
                    // BLTCGCurr rather than right after BF83FY.
                    if (BF92FY > 0)
                    {
                        if (BF92FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LossCol3;
                            BF92FY = BF92FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = BF92FY;
                            LossCol3 = LossCol3 - BF92FY;
                            BF92FY = 0;
                        }
                    }

                    if (BF91FY > 0)
                    {
                        if (BF91FY >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = LossCol3;
                            BF91FY = BF91FY - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = BF91FY;
                            LossCol3 = LossCol3 - BF91FY;
                            BF91FY = 0;
                        }
                    }

                    // Last source for column 3 in this branch. A leftover LossCol3 is dropped.
                    if (LossCol3 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol3)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LossCol3;
                            BLTCGEACurr = BLTCGEACurr - LossCol3;
                            LossCol3 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = BLTCGEACurr;
                            LossCol3 = LossCol3 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }

                }

                // From here on, this branch repeats the first branch exactly: column 6, then
                // columns 8, 10, 9, 11 and 7, each with the same order and the same blank-or-0
                // behaviour. Only the balances they start from can differ, because columns 5, 4
                // and 3 drained in a different order.
                if (LossCol6 > 0)
                {
                    // The LossCol6 > 0 half always holds here on the first step, since the
                    // enclosing test required it.
                    if (LossCol6 > 0 && BF83FY > 0)
                    {
                        if (BF83FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LossCol6;
                            BF83FY = BF83FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = BF83FY;
                            LossCol6 = LossCol6 - BF83FY;
                            BF83FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BG10FY > 0)
                    {
                        if (BG10FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LossCol6;
                            BG10FY = BG10FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = BG10FY;
                            LossCol6 = LossCol6 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF82FY > 0)
                    {
                        if (BF82FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LossCol6;
                            BF82FY = BF82FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = BF82FY;
                            LossCol6 = LossCol6 - BF82FY;
                            BG10FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF81FY > 0)
                    {
                        if (BF81FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LossCol6;
                            BF81FY = BF81FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = BF81FY;
                            LossCol6 = LossCol6 - BF81FY;
                            BF81FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BG9FY > 0)
                    {
                        if (BG9FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LossCol6;
                            BG9FY = BG9FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = BG9FY;
                            LossCol6 = LossCol6 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    // Example: LossCol6 = 90 with BLTCGCurr = 500. This step writes 90 to cell
                    // [6,6] and settles the column, so the BF91FY and BLTCGEACurr steps are
                    // skipped and their column 6 cells are not written.
                    if (LossCol6 > 0 && BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LossCol6;
                            BLTCGCurr = BLTCGCurr - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = BLTCGCurr;
                            LossCol6 = LossCol6 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    if (LossCol6 > 0 && BF91FY > 0)
                    {
                        if (BF91FY >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LossCol6;
                            BF91FY = BF91FY - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = BF91FY;
                            LossCol6 = LossCol6 - BF91FY;
                            BF91FY = 0;
                        }
                    }
                    if (LossCol6 > 0 && BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol6)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LossCol6;
                            BLTCGEACurr = BLTCGEACurr - LossCol6;
                            LossCol6 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = BLTCGEACurr;
                            LossCol6 = LossCol6 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                }

                // Same three sources as the first branch's column 8: BG10FY, BG9FY, BLTCGEACurr.
                // Each one gets an explicit 0 in its cell when its balance is 0 or less.
                if (LossCol8 > 0)
                {
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LossCol8;
                            BG10FY = BG10FY - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = BG10FY;
                            LossCol8 = LossCol8 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LossCol8;
                            BG9FY = BG9FY - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = BG9FY;
                            LossCol8 = LossCol8 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    // Last source for column 8. A leftover LossCol8 is dropped.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol8)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LossCol8;
                            BLTCGEACurr = BLTCGEACurr - LossCol8;
                            LossCol8 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = BLTCGEACurr;
                            LossCol8 = LossCol8 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // Column 10 again runs before column 9, drawing on BG9FY, BLTCGCurr and
                // BLTCGEACurr, so column 9 sees what column 10 left of the last two.
                if (LossCol10 > 0)
                {
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LossCol10;
                            BG9FY = BG9FY - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = BG9FY;
                            LossCol10 = LossCol10 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LossCol10;
                            BLTCGCurr = BLTCGCurr - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = BLTCGCurr;
                            LossCol10 = LossCol10 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    // Example: LossCol10 = 80 arrives here after BG9FY and BLTCGCurr were both 0,
                    // and BLTCGEACurr = 50. Cell [9,10] gets 50, BLTCGEACurr becomes 0 and the
                    // remaining 30 is dropped.
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LossCol10;
                            BLTCGEACurr = BLTCGEACurr - LossCol10;
                            LossCol10 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = BLTCGEACurr;
                            LossCol10 = LossCol10 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // Column 9 draws on BG10FY, BLTCGCurr and BLTCGEACurr, and writes 0 for any
                // balance already exhausted.
                if (LossCol9 > 0)
                {
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LossCol9;
                            BG10FY = BG10FY - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = BG10FY;
                            LossCol9 = LossCol9 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LossCol9;
                            BLTCGCurr = BLTCGCurr - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = BLTCGCurr;
                            LossCol9 = LossCol9 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    if (BLTCGEACurr > 0)
                    {
                        if (BLTCGEACurr >= LossCol9)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LossCol9;
                            BLTCGEACurr = BLTCGEACurr - LossCol9;
                            LossCol9 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = BLTCGEACurr;
                            LossCol9 = LossCol9 - BLTCGEACurr;
                            BLTCGEACurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // Column 11 draws on BG10FY, BG9FY and BLTCGCurr. BLTCGEACurr is still not offered
                // to this column.
                if (LossCol11 > 0)
                {
                    if (BG10FY > 0)
                    {
                        if (BG10FY >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LossCol11;
                            BG10FY = BG10FY - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = BG10FY;
                            LossCol11 = LossCol11 - BG10FY;
                            BG10FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    if (BG9FY > 0)
                    {
                        if (BG9FY >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LossCol11;
                            BG9FY = BG9FY - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = BG9FY;
                            LossCol11 = LossCol11 - BG9FY;
                            BG9FY = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    if (BLTCGCurr > 0)
                    {
                        if (BLTCGCurr >= LossCol11)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LossCol11;
                            BLTCGCurr = BLTCGCurr - LossCol11;
                            LossCol11 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = BLTCGCurr;
                            LossCol11 = LossCol11 - BLTCGCurr;
                            BLTCGCurr = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }

                }



                // Column 7 runs last, with no tests inside, so all eight of its cells in rows 1 to
                // 4 and 6 to 9 get a value. Row 5 is left blank, because BF91FY is never offered
                // to this column.
                if (LossCol7 > 0)
                {
                    if (BF83FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LossCol7;
                        BF83FY = BF83FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = BF83FY;
                        LossCol7 = LossCol7 - BF83FY;
                        BF83FY = 0;
                    }

                    if (BF82FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LossCol7;
                        BF82FY = BF82FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = BF82FY;
                        LossCol7 = LossCol7 - BF82FY;
                        BF82FY = 0;
                    }

                    if (BG10FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LossCol7;
                        BG10FY = BG10FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = BG10FY;
                        LossCol7 = LossCol7 - BG10FY;
                        BG10FY = 0;
                    }

                    if (BF81FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LossCol7;
                        BF81FY = BF81FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = BF81FY;
                        LossCol7 = LossCol7 - BF81FY;
                        BF81FY = 0;
                    }
                    if (BG9FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LossCol7;
                        BG9FY = BG9FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = BG9FY;
                        LossCol7 = LossCol7 - BG9FY;
                        BG9FY = 0;
                    }

                    if (BLTCGCurr >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LossCol7;
                        BLTCGCurr = BLTCGCurr - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = BLTCGCurr;
                        LossCol7 = LossCol7 - BLTCGCurr;
                        BLTCGCurr = 0;
                    }

                    // Once LossCol7 is settled, BF92FY >= 0 holds for a non-negative balance, so
                    // cell [4,7] gets 0 and BF92FY stays unchanged.
                    if (BF92FY >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LossCol7;
                        BF92FY = BF92FY - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = BF92FY;
                        LossCol7 = LossCol7 - BF92FY;
                        BF92FY = 0;
                    }
                    // Final allocation step in this branch. A leftover LossCol7 is dropped.
                    if (BLTCGEACurr >= LossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LossCol7;
                        BLTCGEACurr = BLTCGEACurr - LossCol7;
                        LossCol7 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = BLTCGEACurr;
                        LossCol7 = LossCol7 - BLTCGEACurr;
                        BLTCGEACurr = 0;
                    }
                }
            }
            // Calls the change handler directly with null sender and null event arguments, after
            // both branches have finished writing, so that handler reads the final allocated
            // cells.
            sprCurrYearSetoff_Change(null, null);
        }
    }
}
