/*
 * Sets capital losses entered in column 12 of the set-off grid against the gains in its row 0,
 * writing into each intersection cell what a loss row absorbs of a gain column. After reading nine
 * gains and blanking old results, one block per gain column offers that gain to the loss balances
 * in a set order. The balances are locals shared by all blocks, so earlier columns get first
 * claim. An STCGApp option row in TPITRMod1.dtOption chooses between two orders that differ only
 * in where the row 4 loss is used. The column 12 entries are then copied to a summary grid and
 * text boxes.
 */
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread.CellType;
using System.Drawing.Imaging;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Takes no arguments and returns nothing. The gains come from row 0 and the losses from
        /// column 12 of sprCGSetOffLOsses_Sheet1. Results go back into that grid's rows 1 to 9,
        /// into column 1 of sprCurrYearSetoff_Sheet1 and into nine text boxes. Every set-off step
        /// follows one rule: the smaller of the current loss balance and the current gain is
        /// written to the step's cell and subtracted from both, so after a step at least one of the
        /// two is 0. Leftover gains and balances are not stored anywhere once the method ends.
        /// </summary>
        private void CGSetOff()
        {
            // Gains of row 0 columns 3, 4, 5 and 6, in declaration order. Each is worn down in
            // place by its own block. Once it reaches 0, the later steps of that block either skip
            // or write 0, depending on whether they also test the gain.
            double StcgAmount15;
            double StcgAmount30;
            double StcgAmountApp;
            double StcgAmountDTAA;

            // Gains of row 0 columns 7, 8, 9 and 10, in declaration order. Column 7's amount is
            // handled last of all, after the other eight gain columns have drawn on the balances.
            double LTCGAmount;
            double LTCGAmount10per;
            double LTCGAmount20per;
            double LTCGAmountDTAA;

            // Gain of row 0 column 11. Its block offers it only the row 8, row 7 and row 6
            // balances, in that order.
            double CGAmount125per;

            // Running balances for the loss rows of column 12: row 1, row 2, row 6, row 3, row 4,
            // row 5 and row 9 in declaration order, with rows 7 and 8 declared further down. Each
            // starts at the entered loss and is shared by all blocks, so what one gain column
            // takes is gone for every column processed after it.
            double LossStcg15;
            double LossLtcg20;
            double LossLtcg12_5;
            double LossStcg30Per;
            double LossStcgAppRate;
            double LossStcgDTAARate;
            double LossLtcgDTAARate;

            // These zero starts are replaced by the grid reads below before any set-off uses them.
            StcgAmount15 = 0;
            LTCGAmount = 0;
            LossStcg15 = 0;
            LossStcg30Per = 0;
            LossStcgAppRate = 0;
            LossStcgDTAARate = 0;
            StcgAmount30 = 0;
            StcgAmountApp = 0;
            StcgAmountDTAA = 0;

            // Balances for loss rows 7 and 8. Both are overwritten from column 12 before the first
            // block runs.
            double LossLtcg10per = 0;
            double LossLtcg20per = 0;

            CGAmount125per = 0;

            // Conversion.Val reads the leading numeric text of the cell, so a blank cell or text
            // like "abc" becomes 0 and "12abc" becomes 12. A gain of 0 or less skips its whole
            // block, since each block opens with a greater-than-zero test on its gain.
            StcgAmount15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            StcgAmount30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            StcgAmountApp = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            StcgAmountDTAA = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);

            // Read once here; its block at the end of each branch reduces this copy only. Row 0
            // itself is not changed by this method, so the typed gains stay visible after the run.
            LTCGAmount = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);

            // Columns 8 to 11 are each offered three balances later on, all drawn from rows 6 to
            // 9, so their set-off never uses the row 1 to 5 losses.
            LTCGAmount10per = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            LTCGAmount20per = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            LTCGAmountDTAA = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);

            // Column 11 is read the same way. A blank cell gives 0, and its block is then skipped.
            CGAmount125per = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);

            int RowNo = 0;
            // Blanks earlier results in rows 1 to 9 before any set-off. Steps that test the gain
            // write nothing once it is used up, and without this they would leave a figure from a
            // previous run in place. Row 0 and column 12 are not touched, so the inputs survive
            // the recalculation; the gains above were already read before this loop.
            for (RowNo = 1; RowNo <= 9; RowNo += 1)
            {
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[RowNo, 11].Text = "";
            }

            LossStcg15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Rows 1 to 9 of column 12 map in order to the nine balances. The summary copies at
            // the end read the same nine cells again.
            LossLtcg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            LossStcg30Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            LossStcgAppRate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            LossStcgDTAARate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            LossLtcg12_5 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            LossLtcg10per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            LossLtcg20per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            LossLtcgDTAARate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);

            // Holds the option text that selects between the two set-off orders below. It is read
            // from the option table, not computed from the grid.
            string InFy24;

            // Filters the in-memory TPITRMod1.dtOption table by KeyName. The first Select only
            // checks that a match exists; the second repeats the filter to take KeyValue from the
            // first row returned, so further matching rows have no effect.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                InFy24 = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                // With no option row, the text "False" is used, so the else branch, where the row
                // 4 balance comes later, is the default.
                InFy24 = "False";
            }

            // Conversions.ToBoolean turns text such as "True" or "False" into a Boolean, and
            // nonzero numeric text counts as true. Both branches run the same nine column blocks
            // in the same order. They differ only in where the row 4 balance sits for columns 5, 4
            // and 3: here it comes first for column 5 and right after row 3 for columns 4 and 3;
            // in the else branch it comes after row 6.
            if (Conversions.ToBoolean(InFy24) == true)
            {

                // Column 5 is processed first of all gain columns, so it has first claim on each
                // of the eight balances it is offered. Example: gain 1000, row 4 balance 400, row
                // 2 balance 900. The row 4 step absorbs 400, leaving gain 600 and balance 0. The
                // row 2 step absorbs 600, leaving gain 0 and 300 in row 2 for later columns.
                if (StcgAmountApp > 0)
                {
                    // Each step first tests its balance. A balance of 0 or less skips the step,
                    // and its cell keeps the blank from the clearing loop.
                    if (LossStcgAppRate > 0)
                    {
                        // The >= test decides which side runs out. A loss equal to the gain takes
                        // this branch, so both end at 0; for example, 500 against 500 writes 500
                        // and empties both.
                        if (LossStcgAppRate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = StcgAmountApp;
                            LossStcgAppRate = LossStcgAppRate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LossStcgAppRate;
                            StcgAmountApp = StcgAmountApp - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    // This step tests only the balance, not the gain. Once the gain has reached 0,
                    // a positive balance still enters, finds balance >= 0 true, writes 0 into its
                    // cell and keeps its full value. That is why later cells of an exhausted
                    // column can show 0 rather than blank.
                    if (LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = StcgAmountApp;
                            // The balance must be reduced before the gain is cleared on the next
                            // line. Clearing first would subtract 0 and leave the loss unspent.
                            LossLtcg20 = LossLtcg20 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossLtcg20;
                            // Order matters here too: the gain keeps the difference before the
                            // balance is cleared. Example: gain 600 and row 2 balance 250 write
                            // 250, leave 350 for the next balance and set row 2 to 0.
                            StcgAmountApp = StcgAmountApp - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    // Whatever the row 8 balance keeps after this step is all that columns 4, 3,
                    // 6, 8, 9, 11 and 7 can still use from it.
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = StcgAmountApp;
                            LossLtcg20per = LossLtcg20per - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LossLtcg20per;
                            StcgAmountApp = StcgAmountApp - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // The row 1 balance can also be taken by columns 4, 6 and 7 later, so any
                    // amount used here reduces what they get.
                    if (LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = StcgAmountApp;
                            LossStcg15 = LossStcg15 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossStcg15;
                            StcgAmountApp = StcgAmountApp - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    // Rows 6 to 9 are each offered to eight gain columns. An amount they absorb
                    // here for column 5 is missing from every later column they serve.
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = StcgAmountApp;
                            LossLtcg10per = LossLtcg10per - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LossLtcg10per;
                            StcgAmountApp = StcgAmountApp - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    // Sixth step for column 5 in this branch. It is reached with a positive gain
                    // only if the row 4, 2, 8, 1 and 7 balances together were smaller than the
                    // gain.
                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = StcgAmountApp;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LossLtcg12_5;
                            StcgAmountApp = StcgAmountApp - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // The row 5 and row 9 balances come last for column 5, after the six earlier
                    // balances. They absorb this gain only when those six fall short of it.
                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = StcgAmountApp;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = LossStcgDTAARate;
                            StcgAmountApp = StcgAmountApp - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // If any gain is still left after this last step, it is dropped: row 0 keeps
                    // the typed amount and no other cell records the remainder.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = StcgAmountApp;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LossLtcgDTAARate;
                            StcgAmountApp = StcgAmountApp - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 4 runs second, against balances already reduced by column 5. In this
                // branch it is offered rows 3, 4, 8, 1, 7, 6, 5 and 9, in that order.
                if (StcgAmount30 > 0)
                {

                    // Example: gain 500 and row 3 balance 800 write 500 at (3, 4), leaving row 3
                    // at 300 and the gain at 0. The later steps that test only the balance (rows
                    // 4, 1 and 5) then write 0 if their balance is positive. The steps that also
                    // test the gain (rows 8, 7, 6 and 9) write nothing.
                    if (LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = StcgAmount30;
                            LossStcg30Per = LossStcg30Per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LossStcg30Per;
                            StcgAmount30 = StcgAmount30 - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    // The row 4 balance comes straight after row 3 for this column in this branch;
                    // in the else branch it follows row 6.
                    if (LossStcgAppRate > 0)
                    {
                        if (LossStcgAppRate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = StcgAmount30;
                            LossStcgAppRate = LossStcgAppRate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LossStcgAppRate;
                            StcgAmount30 = StcgAmount30 - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    // The added gain test makes this step skip once the gain is used up. The cell
                    // is then left blank instead of getting the 0 that the balance-only steps
                    // write.
                    if (StcgAmount30 > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = StcgAmount30;
                            LossLtcg20per = LossLtcg20per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LossLtcg20per;
                            StcgAmount30 = StcgAmount30 - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // Balance-only test: with the gain already at 0, this step still writes 0 into
                    // (1, 4) if the row 1 balance is positive.
                    if (LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = StcgAmount30;
                            LossStcg15 = LossStcg15 - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LossStcg15;
                            StcgAmount30 = StcgAmount30 - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    // Guarded by the gain as well, so the row 7, 6 and 9 cells in this column are
                    // written only while some gain remains.
                    if (StcgAmount30 > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = StcgAmount30;
                            LossLtcg10per = LossLtcg10per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LossLtcg10per;
                            StcgAmount30 = StcgAmount30 - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    // The row 6 balance reaching this column is whatever column 5 left of it. For
                    // example, 1000 entered and 700 used by column 5 leaves 300 here.
                    if (StcgAmount30 > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = StcgAmount30;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LossLtcg12_5;
                            StcgAmount30 = StcgAmount30 - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // Row 5's balance is offered here after six other rows (3, 4, 8, 1, 7 and 6).
                    // It is used for column 4 only when those six together fall short.
                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = StcgAmount30;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LossStcgDTAARate;
                            StcgAmount30 = StcgAmount30 - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // Last step for column 4. A remainder left after it is discarded, as with
                    // column 5.
                    if (StcgAmount30 > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = StcgAmount30;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LossLtcgDTAARate;
                            StcgAmount30 = StcgAmount30 - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }

                }

                // Column 3 runs third and is offered rows 3, 4, 2, 8, 7, 6, 5 and 9 in this
                // branch. Example: row 3 entered as 1000, column 4 gain 700, column 3 gain 500 and
                // column 5 at 0. Column 4 leaves row 3 at 300, so (3, 3) gets 300 and 200 of
                // column 3 passes on to row 4.
                if (StcgAmount15 > 0)
                {
                    if (LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = StcgAmount15;
                            LossStcg30Per = LossStcg30Per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = LossStcg30Per;
                            StcgAmount15 = StcgAmount15 - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    // As in column 4, the row 4 balance follows row 3 here; the else branch moves
                    // it behind row 6.
                    if (LossStcgAppRate > 0)
                    {
                        if (LossStcgAppRate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = StcgAmount15;
                            LossStcgAppRate = LossStcgAppRate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LossStcgAppRate;
                            StcgAmount15 = StcgAmount15 - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    // Row 2's balance reaches this column after column 5 has taken its share.
                    // Whatever remains goes on to column 6 only.
                    if (LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = StcgAmount15;
                            LossLtcg20 = LossLtcg20 - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = LossLtcg20;
                            StcgAmount15 = StcgAmount15 - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    // Rows 8, 7, 6 and 9 are tested against the gain as well as the balance, so
                    // their cells in column 3 stay blank once the gain is used up.
                    if (StcgAmount15 > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = StcgAmount15;
                            LossLtcg20per = LossLtcg20per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LossLtcg20per;
                            StcgAmount15 = StcgAmount15 - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    if (StcgAmount15 > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = StcgAmount15;
                            LossLtcg10per = LossLtcg10per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LossLtcg10per;
                            StcgAmount15 = StcgAmount15 - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (StcgAmount15 > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = StcgAmount15;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LossLtcg12_5;
                            StcgAmount15 = StcgAmount15 - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // Row 5's step tests only its own balance, so it writes 0 here when the gain
                    // is already spent and the balance is positive.
                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = StcgAmount15;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = LossStcgDTAARate;
                            StcgAmount15 = StcgAmount15 - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // Column 3's last step. Its unabsorbed gain is dropped.
                    if (StcgAmount15 > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = StcgAmount15;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LossLtcgDTAARate;
                            StcgAmount15 = StcgAmount15 - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 6 runs fourth and is offered rows 3, 8, 2, 1, 7, 6, 5 and 9. Every step
                // here also tests the gain, so once the gain is used up no further cell in this
                // column is written.
                if (StcgAmountDTAA > 0)
                {
                    // The gain test repeated on this first step is already true on entry, so only
                    // the balance test decides it.
                    if (StcgAmountDTAA > 0 && LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = StcgAmountDTAA;
                            LossStcg30Per = LossStcg30Per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LossStcg30Per;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    // Row 8 comes second here, so for column 6 it is drawn on before rows 2 and 1.
                    if (StcgAmountDTAA > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = StcgAmountDTAA;
                            LossLtcg20per = LossLtcg20per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LossLtcg20per;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // Example: gain 400, row 3 at 0, row 8 at 150 and row 2 at 500. Row 8 writes
                    // 150; row 2 writes 250 and keeps 250. The gain test then stops the remaining
                    // steps.
                    if (StcgAmountDTAA > 0 && LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = StcgAmountDTAA;
                            LossLtcg20 = LossLtcg20 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LossLtcg20;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = StcgAmountDTAA;
                            LossStcg15 = LossStcg15 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LossStcg15;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    // Rows 7, 6, 5 and 9 follow in that order, each limited to what the three
                    // earlier short-term columns left.
                    if (StcgAmountDTAA > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = StcgAmountDTAA;
                            LossLtcg10per = LossLtcg10per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LossLtcg10per;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = StcgAmountDTAA;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LossLtcg12_5;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = StcgAmountDTAA;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LossStcgDTAARate;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // After this block, the row 2 and row 5 balances are not used again, and rows
                    // 1, 3 and 4 are offered only to column 7.
                    if (StcgAmountDTAA > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = StcgAmountDTAA;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LossLtcgDTAARate;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 8 is offered only rows 8, 7 and 9. Each step has an else that writes 0
                // when the balance is 0 or less, and a positive balance meeting a used-up gain
                // also writes 0. So all three cells are filled whenever this block runs.
                if (LTCGAmount10per > 0)
                {
                    // Example: gain 300, row 8 at 0, row 7 at 500, row 9 at 200. (8, 8) gets 0
                    // from the else, (7, 8) gets 300 leaving row 7 at 200, and (9, 8) gets 0
                    // because the gain is already 0.
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCGAmount10per;
                            LossLtcg20per = LossLtcg20per - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LossLtcg20per;
                            LTCGAmount10per = LTCGAmount10per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                    // Row 7's balance here is what columns 5, 4, 3 and 6 left. It is offered again
                    // to columns 10, 11 and 7.
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCGAmount10per;
                            LossLtcg10per = LossLtcg10per - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LossLtcg10per;
                            LTCGAmount10per = LTCGAmount10per - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                    // Row 9 comes last for column 8; unabsorbed gain after it is dropped.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCGAmount10per;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LossLtcgDTAARate;
                            LTCGAmount10per = LTCGAmount10per - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }

                // Column 10 runs before column 9 and is offered rows 7, 6 and 9. Like column 8, it
                // fills each of the three cells with an amount or 0.
                if (LTCGAmountDTAA > 0)
                {
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCGAmountDTAA;
                            LossLtcg10per = LossLtcg10per - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LossLtcg10per;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                    // Row 6 reaches column 10 before columns 9 and 11, so column 10 has the
                    // earlier claim on it.
                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGAmountDTAA;
                            LossLtcg12_5 = LossLtcg12_5 - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LossLtcg12_5;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                    // Row 9 also serves columns 9 and 7 afterwards, so what it gives here is lost
                    // to them.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGAmountDTAA;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LossLtcgDTAARate;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }

                // Column 9 is offered rows 8, 6 and 9, after columns 8 and 10 have drawn on them.
                // Example: row 8 entered 1000, column 8 gain 600, column 9 gain 700. Row 8 has 400
                // left, so (8, 9) gets 400 and 300 of column 9 goes on to row 6.
                if (LTCGAmount20per > 0)
                {
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCGAmount20per;
                            LossLtcg20per = LossLtcg20per - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LossLtcg20per;
                            LTCGAmount20per = LTCGAmount20per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;

                    // Same amount-or-zero pattern: a row 6 balance at 0 takes the else and writes
                    // 0.
                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGAmount20per;
                            LossLtcg12_5 = LossLtcg12_5 - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LossLtcg12_5;
                            LTCGAmount20per = LTCGAmount20per - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                    // Row 9's last use before column 7.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGAmount20per;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LossLtcgDTAARate;
                            LTCGAmount20per = LTCGAmount20per - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;

                }

                // Column 11 is offered rows 8, 7 and 6, each already reduced by the earlier blocks
                // that share it.
                if (CGAmount125per > 0)
                {
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CGAmount125per;
                            LossLtcg20per = LossLtcg20per - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LossLtcg20per;
                            CGAmount125per = CGAmount125per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                    // Row 7 gives column 11 only what columns 5, 4, 3, 6, 8 and 10 left, and keeps
                    // the rest for column 7.
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CGAmount125per;
                            LossLtcg10per = LossLtcg10per - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LossLtcg10per;
                            CGAmount125per = CGAmount125per - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                    // Example: gain 200 with rows 8 and 7 at 0 and row 6 at 50 writes 0, 0 and 50,
                    // and drops the remaining 150.
                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CGAmount125per;
                            LossLtcg12_5 = LossLtcg12_5 - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LossLtcg12_5;
                            CGAmount125per = CGAmount125per - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }

                // Column 7 comes last, and its steps test neither the balance nor the gain. Each
                // of its cells receives a value whenever this block runs, even when both sides are
                // already 0.
                if (LTCGAmount > 0)
                {
                    // Example: gain 900 and row 3 at 400 write 400 at (3, 7), leave 500 of the
                    // gain and set row 3 to 0. A zero balance with a positive gain takes the else
                    // and writes 0.
                    if (LossStcg30Per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGAmount;
                        LossStcg30Per = LossStcg30Per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LossStcg30Per;
                        LTCGAmount = LTCGAmount - LossStcg30Per;
                        LossStcg30Per = 0;
                    }

                    if (LossLtcg20per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGAmount;
                        LossLtcg20per = LossLtcg20per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LossStcg30Per;
                        LTCGAmount = LTCGAmount - LossLtcg20per;
                        LossLtcg20per = 0;
                    }

                    if (LossLtcg20per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGAmount;
                        LossLtcg20per = LossLtcg20per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LossLtcg20per;
                        LTCGAmount = LTCGAmount - LossLtcg20per;
                        LossLtcg20per = 0;
                    }

                    // Row 1's last use. Whatever it has left after columns 5, 4 and 6 is set
                    // against the column 7 remainder here.
                    if (LossStcg15 >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGAmount;
                        LossStcg15 = LossStcg15 - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LossStcg15;
                        LTCGAmount = LTCGAmount - LossStcg15;
                        LossStcg15 = 0;
                    }

                    // Rows 7 and 6 follow with what the earlier blocks left them.
                    if (LossLtcg10per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGAmount;
                        LossLtcg10per = LossLtcg10per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LossLtcg10per;
                        LTCGAmount = LTCGAmount - LossLtcg10per;
                        LossLtcg10per = 0;
                    }

                    if (LossLtcg12_5 >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGAmount;
                        LossLtcg12_5 = LossLtcg12_5 - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LossLtcg12_5;
                        LTCGAmount = LTCGAmount - LossLtcg12_5;
                        LossLtcg12_5 = 0;
                    }

                    // Row 4 sits near the end of column 7's order, so it is used here only if the
                    // gain outlasts the balances tested before it.
                    if (LossStcgAppRate >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGAmount;
                        LossStcgAppRate = LossStcgAppRate - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LossStcgAppRate;
                        LTCGAmount = LTCGAmount - LossStcgAppRate;
                        LossStcgAppRate = 0;
                    }

                    // Last step of this branch. Any column 7 gain still left, and every balance,
                    // are discarded when the method moves on to the summary copies.
                    if (LossLtcgDTAARate >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGAmount;
                        LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LossLtcgDTAARate;
                        LTCGAmount = LTCGAmount - LossLtcgDTAARate;
                        LossLtcgDTAARate = 0;
                    }
                }
            }
            else
            {
                // Same column 5 set-off as the true branch, except that the row 4 balance is
                // offered after row 6 instead of first. When gains are short, rows 2, 8, 1, 7 and
                // 6 are used up before it. Example: gain 1000, row 4 loss 400, row 2 loss 900,
                // other rows 0. Row 2 takes 900, and row 4 then takes the last 100, keeping 300
                // for later columns.
                if (StcgAmountApp > 0)
                {
                    // With row 4 moved back, row 2 now has first claim on column 5's gain.
                    if (LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = StcgAmountApp;
                            LossLtcg20 = LossLtcg20 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = LossLtcg20;
                            StcgAmountApp = StcgAmountApp - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = StcgAmountApp;
                            LossLtcg20per = LossLtcg20per - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = LossLtcg20per;
                            StcgAmountApp = StcgAmountApp - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // Row 1 keeps whatever this step leaves for columns 4, 6 and 7.
                    if (LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = StcgAmountApp;
                            LossStcg15 = LossStcg15 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = LossStcg15;
                            StcgAmountApp = StcgAmountApp - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    // Row 7 and then row 6 come next, each skipped if its balance is 0 or less.
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = StcgAmountApp;
                            LossLtcg10per = LossLtcg10per - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = LossLtcg10per;
                            StcgAmountApp = StcgAmountApp - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = StcgAmountApp;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = LossLtcg12_5;
                            StcgAmountApp = StcgAmountApp - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // In this branch the row 4 step sits after row 6, so it only absorbs what rows
                    // 2, 8, 1, 7 and 6 could not.
                    if (LossStcgAppRate > 0)
                    {
                        if (LossStcgAppRate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = StcgAmountApp;
                            LossStcgAppRate = LossStcgAppRate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = LossStcgAppRate;
                            StcgAmountApp = StcgAmountApp - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = StcgAmountApp;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = LossStcgDTAARate;
                            StcgAmountApp = StcgAmountApp - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // Last step for column 5 in this branch; any remaining gain is dropped.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmountApp)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = StcgAmountApp;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmountApp;
                            StcgAmountApp = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = LossLtcgDTAARate;
                            StcgAmountApp = StcgAmountApp - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 4 in the else branch is offered rows 3, 8, 1, 7, 6, 4, 5 and 9. The steps
                // and their gain tests match the true branch; only row 4's place changes.
                if (StcgAmount30 > 0)
                {
                    if (LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = StcgAmount30;
                            LossStcg30Per = LossStcg30Per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LossStcg30Per;
                            StcgAmount30 = StcgAmount30 - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    // Same gain guard as before: with the gain spent, the row 8, 7, 6 and 9 cells
                    // of this column stay blank.
                    if (StcgAmount30 > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = StcgAmount30;
                            LossLtcg20per = LossLtcg20per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LossLtcg20per;
                            StcgAmount30 = StcgAmount30 - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // Balance-only step, so a positive row 1 balance writes 0 here once the gain
                    // is used up.
                    if (LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = StcgAmount30;
                            LossStcg15 = LossStcg15 - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LossStcg15;
                            StcgAmount30 = StcgAmount30 - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    if (StcgAmount30 > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = StcgAmount30;
                            LossLtcg10per = LossLtcg10per - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LossLtcg10per;
                            StcgAmount30 = StcgAmount30 - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (StcgAmount30 > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = StcgAmount30;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LossLtcg12_5;
                            StcgAmount30 = StcgAmount30 - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // Example: gain 800, row 3 at 0, rows 8, 1, 7 and 6 at 100 each, and row 4 at
                    // 1000. The four rows take 400, and row 4 takes the last 400, keeping 600 for
                    // columns 3 and 7.
                    if (LossStcgAppRate > 0)
                    {
                        if (LossStcgAppRate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = StcgAmount30;
                            LossStcgAppRate = LossStcgAppRate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LossStcgAppRate;
                            StcgAmount30 = StcgAmount30 - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    // Row 5 and then row 9 close column 4, as in the true branch.
                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = StcgAmount30;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LossStcgDTAARate;
                            StcgAmount30 = StcgAmount30 - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    if (StcgAmount30 > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmount30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = StcgAmount30;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmount30;
                            StcgAmount30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LossLtcgDTAARate;
                            StcgAmount30 = StcgAmount30 - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 3 in the else branch is offered rows 3, 2, 8, 7, 6, 4, 5 and 9.
                if (StcgAmount15 > 0)
                {
                    if (LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = StcgAmount15;
                            LossStcg30Per = LossStcg30Per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = LossStcg30Per;
                            StcgAmount15 = StcgAmount15 - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    // Row 2 moves up to second place here because row 4 has moved back.
                    if (LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = StcgAmount15;
                            LossLtcg20 = LossLtcg20 - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = LossLtcg20;
                            StcgAmount15 = StcgAmount15 - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    // Rows 8, 7, 6 and 9 keep their gain guard, so they leave blanks once column
                    // 3's gain is spent.
                    if (StcgAmount15 > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = StcgAmount15;
                            LossLtcg20per = LossLtcg20per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = LossLtcg20per;
                            StcgAmount15 = StcgAmount15 - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    if (StcgAmount15 > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = StcgAmount15;
                            LossLtcg10per = LossLtcg10per - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = LossLtcg10per;
                            StcgAmount15 = StcgAmount15 - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (StcgAmount15 > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = StcgAmount15;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = LossLtcg12_5;
                            StcgAmount15 = StcgAmount15 - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // Row 4 again sits after row 6. What it keeps here is used once more in column
                    // 7.
                    if (LossStcgAppRate > 0)
                    {
                        if (LossStcgAppRate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = StcgAmount15;
                            LossStcgAppRate = LossStcgAppRate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = LossStcgAppRate;
                            StcgAmount15 = StcgAmount15 - LossStcgAppRate;
                            LossStcgAppRate = 0;
                        }
                    }

                    if (LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = StcgAmount15;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = LossStcgDTAARate;
                            StcgAmount15 = StcgAmount15 - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    // Column 3's last step in this branch.
                    if (StcgAmount15 > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmount15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = StcgAmount15;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmount15;
                            StcgAmount15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = LossLtcgDTAARate;
                            StcgAmount15 = StcgAmount15 - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // From column 6 onward, the else branch repeats the true branch step for step:
                // same order, same cells and same tests.
                if (StcgAmountDTAA > 0)
                {
                    if (StcgAmountDTAA > 0 && LossStcg30Per > 0)
                    {
                        if (LossStcg30Per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = StcgAmountDTAA;
                            LossStcg30Per = LossStcg30Per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LossStcg30Per;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcg30Per;
                            LossStcg30Per = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = StcgAmountDTAA;
                            LossLtcg20per = LossLtcg20per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LossLtcg20per;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }

                    // Example: gain 400, row 3 at 0, row 8 at 150, row 2 at 500: 150, then 250,
                    // and row 2 keeps 250.
                    if (StcgAmountDTAA > 0 && LossLtcg20 > 0)
                    {
                        if (LossLtcg20 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = StcgAmountDTAA;
                            LossLtcg20 = LossLtcg20 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LossLtcg20;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg20;
                            LossLtcg20 = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossStcg15 > 0)
                    {
                        if (LossStcg15 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = StcgAmountDTAA;
                            LossStcg15 = LossStcg15 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LossStcg15;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcg15;
                            LossStcg15 = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = StcgAmountDTAA;
                            LossLtcg10per = LossLtcg10per - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LossLtcg10per;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = StcgAmountDTAA;
                            LossLtcg12_5 = LossLtcg12_5 - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LossLtcg12_5;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }

                    // Rows 5 and 9 close column 6, both guarded by the gain.
                    if (StcgAmountDTAA > 0 && LossStcgDTAARate > 0)
                    {
                        if (LossStcgDTAARate >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = StcgAmountDTAA;
                            LossStcgDTAARate = LossStcgDTAARate - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LossStcgDTAARate;
                            StcgAmountDTAA = StcgAmountDTAA - LossStcgDTAARate;
                            LossStcgDTAARate = 0;
                        }
                    }

                    if (StcgAmountDTAA > 0 && LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= StcgAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = StcgAmountDTAA;
                            LossLtcgDTAARate = LossLtcgDTAARate - StcgAmountDTAA;
                            StcgAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LossLtcgDTAARate;
                            StcgAmountDTAA = StcgAmountDTAA - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                }

                // Column 8 as in the true branch: rows 8, 7 and 9 with amount-or-zero writes.
                if (LTCGAmount10per > 0)
                {
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCGAmount10per;
                            LossLtcg20per = LossLtcg20per - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LossLtcg20per;
                            LTCGAmount10per = LTCGAmount10per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;

                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCGAmount10per;
                            LossLtcg10per = LossLtcg10per - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LossLtcg10per;
                            LTCGAmount10per = LTCGAmount10per - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;

                    // An exhausted gain still writes 0 here through the >= branch if row 9 is
                    // positive.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmount10per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCGAmount10per;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount10per;
                            LTCGAmount10per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LossLtcgDTAARate;
                            LTCGAmount10per = LTCGAmount10per - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }

                // Column 10, rows 7, 6 and 9, processed before column 9.
                if (LTCGAmountDTAA > 0)
                {
                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCGAmountDTAA;
                            LossLtcg10per = LossLtcg10per - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LossLtcg10per;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;

                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCGAmountDTAA;
                            LossLtcg12_5 = LossLtcg12_5 - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LossLtcg12_5;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;

                    // Row 9 gives column 10 what columns 5, 4, 3, 6 and 8 left.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmountDTAA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCGAmountDTAA;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmountDTAA;
                            LTCGAmountDTAA = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LossLtcgDTAARate;
                            LTCGAmountDTAA = LTCGAmountDTAA - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }

                // Column 9, rows 8, 6 and 9.
                if (LTCGAmount20per > 0)
                {
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCGAmount20per;
                            LossLtcg20per = LossLtcg20per - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LossLtcg20per;
                            LTCGAmount20per = LTCGAmount20per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;

                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCGAmount20per;
                            LossLtcg12_5 = LossLtcg12_5 - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LossLtcg12_5;
                            LTCGAmount20per = LTCGAmount20per - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;

                    // Row 9's last use before column 7.
                    if (LossLtcgDTAARate > 0)
                    {
                        if (LossLtcgDTAARate >= LTCGAmount20per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCGAmount20per;
                            LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount20per;
                            LTCGAmount20per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LossLtcgDTAARate;
                            LTCGAmount20per = LTCGAmount20per - LossLtcgDTAARate;
                            LossLtcgDTAARate = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                }

                // Column 11, rows 8, 7 and 6.
                if (CGAmount125per > 0)
                {
                    if (LossLtcg20per > 0)
                    {
                        if (LossLtcg20per >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CGAmount125per;
                            LossLtcg20per = LossLtcg20per - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LossLtcg20per;
                            CGAmount125per = CGAmount125per - LossLtcg20per;
                            LossLtcg20per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;

                    if (LossLtcg10per > 0)
                    {
                        if (LossLtcg10per >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CGAmount125per;
                            LossLtcg10per = LossLtcg10per - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LossLtcg10per;
                            CGAmount125per = CGAmount125per - LossLtcg10per;
                            LossLtcg10per = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;

                    // Example: gain 200, rows 8 and 7 at 0, row 6 at 50 gives 0, 0 and 50 and
                    // drops 150.
                    if (LossLtcg12_5 > 0)
                    {
                        if (LossLtcg12_5 >= CGAmount125per)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CGAmount125per;
                            LossLtcg12_5 = LossLtcg12_5 - CGAmount125per;
                            CGAmount125per = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LossLtcg12_5;
                            CGAmount125per = CGAmount125per - LossLtcg12_5;
                            LossLtcg12_5 = 0;
                        }
                    }
                    else
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }


                // Column 7 with its untested steps, identical to the true branch, so every cell of
                // column 7 is written.
                if (LTCGAmount > 0)
                {
                    if (LossStcg30Per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGAmount;
                        LossStcg30Per = LossStcg30Per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LossStcg30Per;
                        LTCGAmount = LTCGAmount - LossStcg30Per;
                        LossStcg30Per = 0;
                    }

                    if (LossLtcg20per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGAmount;
                        LossLtcg20per = LossLtcg20per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LossStcg30Per;
                        LTCGAmount = LTCGAmount - LossLtcg20per;
                        LossLtcg20per = 0;
                    }

                    if (LossLtcg20per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGAmount;
                        LossLtcg20per = LossLtcg20per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LossLtcg20per;
                        LTCGAmount = LTCGAmount - LossLtcg20per;
                        LossLtcg20per = 0;
                    }

                    // Row 1's last use in this branch.
                    if (LossStcg15 >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGAmount;
                        LossStcg15 = LossStcg15 - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LossStcg15;
                        LTCGAmount = LTCGAmount - LossStcg15;
                        LossStcg15 = 0;
                    }

                    if (LossLtcg10per >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGAmount;
                        LossLtcg10per = LossLtcg10per - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LossLtcg10per;
                        LTCGAmount = LTCGAmount - LossLtcg10per;
                        LossLtcg10per = 0;
                    }

                    if (LossLtcg12_5 >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGAmount;
                        LossLtcg12_5 = LossLtcg12_5 - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LossLtcg12_5;
                        LTCGAmount = LTCGAmount - LossLtcg12_5;
                        LossLtcg12_5 = 0;
                    }

                    // Row 4's final use; what columns 5, 4 and 3 left of it is set against column
                    // 7 here.
                    if (LossStcgAppRate >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGAmount;
                        LossStcgAppRate = LossStcgAppRate - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LossStcgAppRate;
                        LTCGAmount = LTCGAmount - LossStcgAppRate;
                        LossStcgAppRate = 0;
                    }

                    // Last set-off step of the else branch; leftover gain and balances are dropped
                    // here as well.
                    if (LossLtcgDTAARate >= LTCGAmount)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGAmount;
                        LossLtcgDTAARate = LossLtcgDTAARate - LTCGAmount;
                        LTCGAmount = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LossLtcgDTAARate;
                        LTCGAmount = LTCGAmount - LossLtcgDTAARate;
                        LossLtcgDTAARate = 0;
                    }
                }
            }

            // The summary copies read column 12 again with Val instead of using the running
            // balances, so each shows the loss as entered, before any set-off. Row 1 goes to
            // summary row 6.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Conversions.ToString of the Val result gives the plain number text; for example, an
            // entry of "1500" shows as 1500 and a blank entry as 0.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));

            // Rows 3, 4, 5 and 6 of column 12 fill summary rows 7 to 10 in order, and each is also
            // mirrored into its own text box.
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));

            // Rows 8 and 9 fill summary rows 11 and 12; row 7 is skipped here and handled last.
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));

            // Rows 2 and 7 go to summary rows 16 and 17, outside the run of rows 6 to 12 filled
            // above.
            sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[17, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            // Row 7 is the last entry copied. The summary rows between 12 and 16 are not written
            // by this method.
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
        }
    }
}
