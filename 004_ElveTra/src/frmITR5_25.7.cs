/*
 * Allocates nine amounts from row 0 (columns 3 to 11) of the set-off sheet against nine balances
 * from column 12 (rows 1 to 9), writing each share into the grid between them. Every amount is
 * spent greedily: a fixed list of balances is walked, each takes what it can, and both sides
 * shrink, so a column handled earlier (the order is 5, 4, 3, 6, 8, 10, 9, 11, 7) leaves less for
 * later ones. The STCGApp option in TPITRMod1.dtOption picks between two walking orders for
 * columns 3, 4 and 5; the other columns walk the same lists either way. Column 12 is then copied
 * to the current-year sheet and nine text boxes.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes no arguments and returns nothing; it reads from and writes back to
        /// sprCGSetOffLOsses_Sheet1 and reads the option table, so row 0 and column 12 must already
        /// hold the figures to use when it is called. All balances are local copies: the reductions
        /// made while allocating never reach column 12, and whatever part of a row-0 amount is left
        /// after its last block is dropped without being written anywhere.
        /// </summary>
        private void CGSetOff()
        {
            // The Pos_ and Neg_ locals are the nine working balances, one per row of column 12.
            // Because all nine columns below subtract from the same locals, an amount taken by one
            // column is no longer available to any column processed after it.
            double Pos_CG_SetOffLoss_Under30 = 0.0 , Neg_CG_SetOffLoss_Under30;
            double Neg_CG_SetOffLoss_Over30 = 0.0 , Pos_CG_SetOffLoss_Over30;
            double Pos_CG_SetOffLoss_LT_112AUnder20Per;
            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
            double Pos_CG_SetOffLoss_LT_112AOver20Per;
            double Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
            // These zero assignments are replaced when column 12 is read further down, before any
            // block uses the locals.
            Pos_CG_SetOffLoss_Under30 = 0.0;
            Pos_CG_SetOffLoss_Over30 = 0.0;
            double Pos_SetOffLoss_LT_112A125Per = 0.0;
            double Pos_SetOffLoss_LT_112AOver20Per = 0.0;
            // Row 0, columns 3 to 11, holds the nine amounts to allocate, one per column; each
            // POSNBF local is the still-unallocated part of its column and is cut down as blocks
            // take from it. Conversion.Val is used here, so blank or non-numeric text reads as 0
            // and text with a numeric prefix reads as that prefix; an entry that is not a number
            // therefore leaves its column unallocated instead of throwing, because every column
            // starts with a greater-than-zero test.
            var POSNBFA = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            var POSNBFL = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            var POSNBFLTCG = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            var POSNBFLOSS = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            var POSNBFLOSSUnlist = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            // Columns 8 to 11 (POSNBFLOSS30, POSNBFLTCG125, POSNBFLOSS_112865, POSNBFLOSSLB) draw
            // only on Over30 and the three Neg balances. As a result those four balances are each
            // visited by eight of the nine columns, while the other five balances are visited by
            // four columns each.
            var POSNBFLOSS30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            var POSNBFLTCG125 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            var POSNBFLOSS_112865 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            var POSNBFLOSSLB = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            // Blanks the allocation cells of rows 1 to 9 in columns 3, 4, 5 and 7 to 11 before
            // recomputing, so a share written by an earlier run does not linger in a cell this run
            // leaves untouched; for instance, a column whose row-0 amount is now 0 ends up blank
            // rather than showing old figures. Row 0 and column 12 are not touched, so the inputs
            // survive.
            for (int i = 1, loopTo = 9;i <= loopTo;i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            Pos_CG_SetOffLoss_LT_112AUnder20Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            Pos_CG_SetOffLoss_Under30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            // Row 3's balance is never visited by column 5, so column 4 is the first to draw on
            // it.
            Pos_CG_SetOffLoss_LT_112AOver20Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            // Row 4's balance is the one whose place in the walking order for columns 5, 4 and 3
            // depends on the STCGApp option.
            Pos_SetOffLoss_LT_112AOver20Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            Pos_SetOffLoss_LT_112A125Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            Pos_CG_SetOffLoss_Over30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            // The Neg_ balances are read and consumed exactly like the Pos_ ones: they are taken
            // as they stand from the sheet, their sign is not flipped, and a value at or below
            // zero simply makes the guarded blocks skip them.
            Neg_CG_SetOffLoss_Under30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            Neg_CG_SetOffLoss_Over30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            Neg_CG_SetOffLoss_LT_112A125Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            string Value;
            // Looks up the STCGApp row in the shared option table with a DataTable filter
            // expression; Select returns every matching row, and if several exist only the first
            // one's KeyValue is used.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                // Select is evaluated a second time to fetch the row; the Length test above
                // guarantees that index 0 exists, and KeyValue is turned into text so ToBoolean
                // below can parse it.
                Value = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                // With no STCGApp row the option counts as off, so the walking orders after the
                // else are the default.
                Value = "False";
            }

            // Conversions.ToBoolean accepts True or False text in any letter case and numeric
            // text, where a non-zero number counts as true; any other text throws
            // InvalidCastException. The two branches differ in one thing only: where row 4's
            // balance (Pos_SetOffLoss_LT_112AOver20Per) sits in the walking order for columns 5, 4
            // and 3. When true it is tried first, second and second respectively; when false it
            // moves to sixth in all three.
            if (Conversions.ToBoolean(Value))
            {
                // Column 5 is allocated first, so it has first claim on every balance it visits.
                // With the option on, the order is row 4's balance, Under30, Neg Over30,
                // LT_112AUnder20Per, Neg Under30, Over30, LT_112A125Per and Neg LT_112A125Per; row
                // 3's balance is not visited for this amount. Each block writes the amount it took
                // into column 5 of the row that block names.
                if (POSNBFLTCG > 0.0)
                {
                    // Worked example: POSNBFLTCG 900, row-4 balance 300, Under30 400, Neg Over30
                    // 0, LT_112AUnder20Per 1000, Neg Under30 50. Here 300 is below 900, so the
                    // else path writes 300, leaves 600 open and zeroes the balance; Under30 then
                    // takes 400, leaving 200; Neg Over30 is skipped and its cell stays blank;
                    // LT_112AUnder20Per takes the last 200 and keeps 800; Neg Under30 then gets a
                    // 0, as explained further down.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        // When the balance is at least the amount still open, the whole remainder
                        // fits: the cell gets the remainder, the balance keeps the difference and
                        // the amount drops to 0. An exact tie, balance equal to the amount, takes
                        // this path and leaves the balance at 0.
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFLTCG)
                        {
                            // The cell gets only the part of the amount still open, so with
                            // non-negative balances the column-5 cells add up to the original
                            // POSNBFLTCG minus whatever is left unallocated at the end.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = POSNBFLTCG;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            // Otherwise the balance is exhausted: the cell gets the full balance,
                            // the amount keeps what is still open for the next block, and the
                            // balance is zeroed so no later column can use it.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // None of the column-5 blocks test whether POSNBFLTCG is still positive. Once
                    // it reaches 0, any later block with a positive balance takes the
                    // greater-or-equal path and writes 0 into its cell while leaving the balance
                    // unchanged, so in this column a visited positive balance shows 0 instead of
                    // staying blank; in the example, Neg Under30 at 50 gets 0 in row 7.
                    if (Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFLTCG)
                        {
                            // In the example, Under30's 400 is less than the 600 still open, so
                            // the else path applies and Under30 has nothing left for columns 3, 6
                            // and 7, the later columns that visit it.
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    // A balance at or below zero is passed over entirely, so its cell keeps the
                    // blank left by the clearing loop rather than showing 0; in the example, Neg
                    // Over30 at 0 leaves row 8 of column 5 blank.
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // LT_112AUnder20Per carries its surplus forward: in the example it ends column
                    // 5 at 800, and column 4 later starts from that 800 rather than 1000.
                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            // If LT_112AUnder20Per were the smaller side, the rest of the amount
                            // would move on to Neg Under30, and LT_112AUnder20Per would reach
                            // column 4 as 0 and be skipped there, leaving that cell blank.
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    // Whatever column 5 takes from Neg Under30 here is gone for columns 8, 10 and
                    // 11, which can only draw on Over30 and the Neg balances.
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLTCG)
                        {
                            // With POSNBFLTCG already 0 at this point, as in the example, this
                            // path writes 0 into row 7 and Neg Under30 keeps its 50.
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLTCG)
                        {
                            // Over30 later serves columns 4, 3, 6, 10, 9, 11 and 7 as well, so a
                            // column-5 share taken here shrinks what every one of them can absorb.
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Row 5's balance is seventh in this order, so it only receives what the six
                    // balances before it could not hold.
                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = POSNBFLTCG;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    // Neg LT_112A125Per is the last stop for column 5; any POSNBFLTCG still open
                    // after it is not written to any cell and the local is not read again.
                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Column 4 runs after column 5, so the balances it shares with column 5 start from
                // what column 5 left; in the earlier example LT_112AUnder20Per arrives here with
                // 800, not 1000. With the option on, the order is row 3's balance, row 4's, Neg
                // Over30, LT_112AUnder20Per, Neg Under30, Over30, LT_112A125Per and Neg
                // LT_112A125Per; Under30 is not visited for this amount.
                if (POSNBFL > 0.0)
                {
                    // Column 5 never visits row 3's balance, so here it still holds its full
                    // column-12 value; whatever column 4 leaves is what column 3 starts from.
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFL)
                        {
                            // Worked numbers: POSNBFL 100 and row 3's balance 500 give 100 in row
                            // 3 of column 4, a balance of 400 carried into column 3, and POSNBFL
                            // 0.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            // If row 3's balance is smaller, say 60 against 100, the cell gets 60,
                            // 40 stays open for row 4's balance, and row 3's balance is 0 for all
                            // remaining columns.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // With the option on, row 4's balance comes second here; it may already be
                    // partly or fully used by column 5, where it was first in line, and if it is 0
                    // this block is skipped.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = POSNBFL;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFL = POSNBFL - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // Unlike the earlier blocks, this one also requires POSNBFL to be still
                    // positive. Once the amount is used up, guarded blocks are skipped and their
                    // cells stay blank, whereas the unguarded ones for rows 3, 4, 1 and 5 still
                    // write 0 when their balance is positive. With POSNBFL 100 and row 3 at 500,
                    // row 3 gets 100, row 4 gets 0 if its balance is positive, Neg Over30 stays
                    // blank and LT_112AUnder20Per gets 0.
                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // LT_112AUnder20Per may already have lost part of its balance to column 5,
                    // where it was fourth in line; here it absorbs only what remains.
                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    // Neg Under30 may already be partly used by column 5; the guard keeps row 7 of
                    // column 4 blank once POSNBFL is spent.
                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFL > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // This block has no POSNBFL guard, so it writes 0 into row 5 once the amount
                    // is exhausted and the balance is positive.
                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = POSNBFL;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFL = POSNBFL - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    // Any POSNBFL still open after Neg LT_112A125Per is discarded; no row absorbs
                    // it.
                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Column 3 comes third and sees the balances after columns 5 and 4 have taken
                // their shares. With the option on, it tries row 3's balance, row 4's, Under30,
                // Neg Over30, Neg Under30, Over30, LT_112A125Per and Neg LT_112A125Per;
                // LT_112AUnder20Per is not visited for this amount in either branch.
                if (POSNBFA > 0.0)
                {
                    // Row 3's balance may already be reduced by column 4, which also tried it
                    // first; with the numbers used for column 4 (500 less 100), column 3 starts
                    // from 400 here.
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFA)
                        {
                            // Column 3 is the last of the option-dependent columns; the row 3
                            // balance left after this block is what column 6 starts from.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // Unguarded: when POSNBFA is already 0 and this balance is positive, 0 is
                    // written to row 4 of column 3.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = POSNBFA;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFA = POSNBFA - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // Under30 is not visited by column 4, so here it holds whatever column 5 left;
                    // if column 5 drained it, the block is skipped and row 2 of column 3 stays
                    // blank.
                    if (Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    // From this block on, Neg Over30, Neg Under30, Over30 and Neg LT_112A125Per
                    // carry the POSNBFA guard, so once the amount is spent their column-3 cells
                    // stay blank, while row 5's unguarded block between them can still write 0.
                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFA > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = POSNBFA;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFA = POSNBFA - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    // Anything of POSNBFA still open after this block is dropped; no later code
                    // reads it.
                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Column 6 walks the same list in both branches: row 3's balance, Neg Over30,
                // Under30, LT_112AUnder20Per, Neg Under30, Over30, LT_112A125Per and Neg
                // LT_112A125Per; row 4's balance is not visited. Every block repeats the
                // POSNBFLOSS greater-than-zero test, so the inner repeat of the outer test changes
                // nothing, and cells after the point where the amount runs out stay untouched.
                if (POSNBFLOSS > 0.0)
                {
                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // Neg Over30 comes second for this amount, ahead of Under30, the reverse of
                    // their order in columns 5 and 3.
                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    // LT_112AUnder20Per reaches column 6 after columns 5 and 4 have drawn on it;
                    // column 3 does not touch it.
                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Row 5's balance is visited here for the last time; column 7 never draws on
                    // it, so any part left after this block stays unused.
                    if (POSNBFLOSS > 0.0 && Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = POSNBFLOSS;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Column 8 only ever draws on the three Neg balances, in the order Neg Over30, Neg
                // Under30, Neg LT_112A125Per. A balance at or below zero gets an explicit 0, and
                // with no check on POSNBFLOSS30 a positive balance also gets 0 once the amount is
                // spent, so all three cells end up numeric whenever the amount is positive.
                // Example: amount 70, Neg Over30 0, Neg Under30 50 and Neg LT_112A125Per 100 give
                // 0, 50 and 20, leaving the last balance at 80.
                if (POSNBFLOSS30 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        // This explicit 0 is what sets columns 8 to 11 apart from columns 3 to 6,
                        // where a skipped balance leaves its cell without a value.
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }

                    // Neg Under30 comes second here, after Neg Over30, so it only absorbs what Neg
                    // Over30 could not.
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }

                    // Neg LT_112A125Per is the last of the three; column 8 has no Over30 block, so
                    // an amount larger than the three Neg balances combined keeps its remainder
                    // unwritten.
                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // Column 10 uses Neg Under30, then Over30, then Neg LT_112A125Per, with the same
                // explicit-0 handling as column 8. It runs after column 8, so Neg Under30 and Neg
                // LT_112A125Per hold only what columns 5, 4, 3, 6 and 8 left.
                if (POSNBFLOSS_112865 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = POSNBFLOSS_112865;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }

                    // Over30 is drawn on here for the first time since column 6; column 10 runs
                    // before columns 9 and 11, so it has first claim on what remains of Over30.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = POSNBFLOSS_112865;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }

                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = POSNBFLOSS_112865;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // Column 9 draws on Neg Over30, Over30 and Neg LT_112A125Per, in that order, with
                // explicit zeros for balances at or below zero. Although its column number is
                // lower, it runs after column 10, so Over30 and Neg LT_112A125Per here are what
                // column 10 left.
                if (POSNBFLTCG125 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = POSNBFLTCG125;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLTCG125 = POSNBFLTCG125 - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }

                    // If column 10 already used all of Over30, this block takes the else path and
                    // writes 0 to row 6 of column 9.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = POSNBFLTCG125;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLTCG125 = POSNBFLTCG125 - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }

                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = POSNBFLTCG125;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG125 = POSNBFLTCG125 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // Column 11 draws on Neg Over30, Neg Under30 and Over30, in that order, with
                // explicit zeros for balances at or below zero; it runs after columns 8, 10 and 9,
                // so each of these balances holds only what they left.
                if (POSNBFLOSSLB > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = POSNBFLOSSLB;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }

                    // Neg Under30 here holds what columns 5, 4, 3, 6, 8 and 10 left.
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = POSNBFLOSSLB;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }

                    // Over30 comes last for this amount; if columns 10 and 9 used it up, 0 is
                    // written to row 6 of column 11.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = POSNBFLOSSLB;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // Column 7 is handled last, and its blocks test neither the balance nor the
                // amount, so each of the eight cells it visits receives a number whenever
                // POSNBFLOSSUnlist is positive. The order is row 3's balance, Under30, Neg Over30,
                // LT_112AUnder20Per, Neg Under30, Over30, row 4's balance and Neg LT_112A125Per;
                // row 5's balance is not visited, and the same order applies in both branches.
                if (POSNBFLOSSUnlist > 0.0)
                {
                    // Example: amount 300, row 3 at 0, Under30 at 200, Neg Over30 at 500. Row 3
                    // takes the else path and writes 0 with nothing changed, Under30 writes 200
                    // leaving 100 open, Neg Over30 writes 100 and keeps 400, and with the amount
                    // now 0 each remaining non-negative balance passes the greater-or-equal test
                    // and writes 0 into its cell.
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_LT_112AOver20Per;
                        Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                    }

                    if (Pos_CG_SetOffLoss_Under30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = Pos_CG_SetOffLoss_Under30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_Under30;
                        Pos_CG_SetOffLoss_Under30 = 0.0;
                    }

                    // Neg Over30 reaches column 7 after columns 5, 4, 3, 6, 8, 9 and 11 have drawn
                    // on it, so it holds only what all of them left.
                    if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = Neg_CG_SetOffLoss_Over30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_Over30;
                        Neg_CG_SetOffLoss_Over30 = 0.0;
                    }

                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                        Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                    }

                    if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = Neg_CG_SetOffLoss_Under30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_Under30;
                        Neg_CG_SetOffLoss_Under30 = 0.0;
                    }

                    if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = Pos_CG_SetOffLoss_Over30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_Over30;
                        Pos_CG_SetOffLoss_Over30 = 0.0;
                    }

                    // Row 4's balance is seventh in this column, just before Neg LT_112A125Per.
                    if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = POSNBFLOSSUnlist;
                        Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = Pos_SetOffLoss_LT_112AOver20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_SetOffLoss_LT_112AOver20Per;
                        Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                    }

                    // This is the last block for column 7; anything of POSNBFLOSSUnlist still open
                    // is dropped, and the working balances are not read after this point.
                    if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_LT_112A125Per;
                        Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                    }
                }
            }
            else
            {
                // With the option off, row 4's balance moves from first to sixth place for column
                // 5, so Under30, Neg Over30, LT_112AUnder20Per, Neg Under30 and Over30 are drained
                // first. With the earlier example (amount 900, row 4 at 300, Under30 400, Neg
                // Over30 0, LT_112AUnder20Per 1000), Under30 takes 400 and LT_112AUnder20Per takes
                // the remaining 500, so row 4's block writes 0 and its balance keeps all 300 for
                // columns 4, 3 and 7.
                if (POSNBFLTCG > 0.0)
                {
                    if (Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // The relative order of the other seven balances is unchanged from the
                    // option-on branch; only row 4's has moved.
                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = POSNBFLTCG;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLTCG = POSNBFLTCG - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Row 4's balance, first in the option-on order, comes here; like every block
                    // in this column it still writes 0 when the amount is already used up and the
                    // balance is positive.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = POSNBFLTCG;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = POSNBFLTCG;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG = POSNBFLTCG - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLTCG)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = POSNBFLTCG;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLTCG;
                            POSNBFLTCG = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG = POSNBFLTCG - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Option off: row 3's balance is still first for column 4, but row 4's moves from
                // second to sixth, after Over30; the rest of the order and the POSNBFL guards
                // match the option-on code.
                if (POSNBFL > 0.0)
                {
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // With row 4's balance moved later, Neg Over30 is now the second balance tried
                    // for column 4, and it keeps its POSNBFL guard.
                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Column 4 never visits Under30 in either branch, so the next draw after Neg
                    // Over30 is LT_112AUnder20Per, already reduced by column 5.
                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFL > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = POSNBFL;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFL = POSNBFL - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Row 4's balance comes sixth here; when POSNBFL is already spent and this
                    // balance is positive, 0 is written to row 4 of column 4.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = POSNBFL;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFL = POSNBFL - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = POSNBFL;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFL = POSNBFL - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    if (POSNBFL > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFL)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = POSNBFL;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFL;
                            POSNBFL = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFL = POSNBFL - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // Option off: column 3 tries row 3's balance, Under30, Neg Over30, Neg Under30,
                // Over30, then row 4's balance, LT_112A125Per and Neg LT_112A125Per; only row 4's
                // position differs from the option-on order.
                if (POSNBFA > 0.0)
                {
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    // Under30 is second for column 3 in this branch, one place earlier than with
                    // the option on, because row 4's balance no longer sits ahead of it.
                    if (Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Neg Under30 may have been drained by columns 5 and 4 already; in that case
                    // the balance half of the guard fails and row 7 of column 3 stays blank
                    // whatever POSNBFA holds.
                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFA > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = POSNBFA;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFA = POSNBFA - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    // Row 4's balance is sixth here, after Over30, and not guarded by POSNBFA.
                    if (Pos_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = POSNBFA;
                            Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = Pos_SetOffLoss_LT_112AOver20Per;
                            POSNBFA = POSNBFA - Pos_SetOffLoss_LT_112AOver20Per;
                            Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    if (Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = POSNBFA;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFA = POSNBFA - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    if (POSNBFA > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFA)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = POSNBFA;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFA;
                            POSNBFA = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFA = POSNBFA - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // From column 6 onward both branches run identical code, so the option influences
                // these columns only through the balances that columns 5, 4 and 3 left behind.
                if (POSNBFLOSS > 0.0)
                {
                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_LT_112AOver20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_LT_112AOver20Per;
                            Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Under30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = Pos_CG_SetOffLoss_Under30;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_Under30;
                            Pos_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_LT_112AUnder20Per > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                            Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = POSNBFLOSS;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSS = POSNBFLOSS - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Pos_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Pos_SetOffLoss_LT_112A125Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = POSNBFLOSS;
                            Pos_SetOffLoss_LT_112A125Per = Pos_SetOffLoss_LT_112A125Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = Pos_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS = POSNBFLOSS - Pos_SetOffLoss_LT_112A125Per;
                            Pos_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }

                    if (POSNBFLOSS > 0.0 && Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = POSNBFLOSS;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS;
                            POSNBFLOSS = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS = POSNBFLOSS - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                }

                // When POSNBFLOSS30 is not positive this whole block is skipped, and the three
                // column-8 cells keep the blank from the clearing loop instead of the explicit
                // zeros.
                if (POSNBFLOSS30 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }

                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }

                    // Neg LT_112A125Per arrives here with what columns 5, 4, 3 and 6 left, and
                    // what column 8 leaves passes on to columns 10, 9 and 7.
                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = POSNBFLOSS30;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS30;
                            POSNBFLOSS30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS30 = POSNBFLOSS30 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // Neg Under30 here holds what columns 5, 4, 3, 6 and 8 left, because column 10
                // runs right after column 8.
                if (POSNBFLOSS_112865 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = POSNBFLOSS_112865;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }

                    // Over30 here holds what columns 5, 4, 3 and 6 left; this is the first of
                    // three consecutive columns (10, 9, 11) that draw on it.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = POSNBFLOSS_112865;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }

                    // Neg LT_112A125Per is shared by columns 8, 10 and 9 in that order; column 11
                    // never draws on it.
                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSS_112865)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = POSNBFLOSS_112865;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSS_112865;
                            POSNBFLOSS_112865 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLOSS_112865 = POSNBFLOSS_112865 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // Column 9 follows column 10 in execution, so Over30 here holds what column 10
                // left; if column 10 took all of it, the Over30 block writes 0 via the else path.
                if (POSNBFLTCG125 > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = POSNBFLTCG125;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLTCG125 = POSNBFLTCG125 - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }

                    // Column 9 has no POSNBFLTCG125 guard either, so a positive Over30 still
                    // writes 0 once Neg Over30 has absorbed the whole amount.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = POSNBFLTCG125;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLTCG125 = POSNBFLTCG125 - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }

                    // Whatever part of POSNBFLTCG125 the three balances could not absorb is
                    // dropped after this block.
                    if (Neg_CG_SetOffLoss_LT_112A125Per > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = POSNBFLTCG125;
                            Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLTCG125;
                            POSNBFLTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                            POSNBFLTCG125 = POSNBFLTCG125 - Neg_CG_SetOffLoss_LT_112A125Per;
                            Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // Neg Over30 here holds what columns 5, 4, 3, 6, 8 and 9 left; column 11 runs
                // after column 9, so that column had first claim.
                if (POSNBFLOSSLB > 0.0)
                {
                    if (Neg_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = POSNBFLOSSLB;
                            Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = Neg_CG_SetOffLoss_Over30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Neg_CG_SetOffLoss_Over30;
                            Neg_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }

                    // Neg Under30 is second for column 11, after Neg Over30, and after this only
                    // Over30 remains before the amount is dropped.
                    if (Neg_CG_SetOffLoss_Under30 > 0.0)
                    {
                        if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = POSNBFLOSSLB;
                            Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = Neg_CG_SetOffLoss_Under30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Neg_CG_SetOffLoss_Under30;
                            Neg_CG_SetOffLoss_Under30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }

                    // Column 11 never draws on Neg LT_112A125Per, so any POSNBFLOSSLB left after
                    // this Over30 block is dropped.
                    if (Pos_CG_SetOffLoss_Over30 > 0.0)
                    {
                        if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSSLB)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = POSNBFLOSSLB;
                            Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSSLB;
                            POSNBFLOSSLB = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = Pos_CG_SetOffLoss_Over30;
                            POSNBFLOSSLB = POSNBFLOSSLB - Pos_CG_SetOffLoss_Over30;
                            Pos_CG_SetOffLoss_Over30 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // Column 7 walks the same order as with the option on; in this branch row 4's
                // balance arrives here having been tried only sixth in columns 5, 4 and 3.
                if (POSNBFLOSSUnlist > 0.0)
                {
                    if (Pos_CG_SetOffLoss_LT_112AOver20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_LT_112AOver20Per = Pos_CG_SetOffLoss_LT_112AOver20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = Pos_CG_SetOffLoss_LT_112AOver20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_LT_112AOver20Per;
                        Pos_CG_SetOffLoss_LT_112AOver20Per = 0.0;
                    }

                    // Under30 is visited here for the last time; columns 4 and 8 to 11 never use
                    // it.
                    if (Pos_CG_SetOffLoss_Under30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_Under30 = Pos_CG_SetOffLoss_Under30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = Pos_CG_SetOffLoss_Under30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_Under30;
                        Pos_CG_SetOffLoss_Under30 = 0.0;
                    }

                    // A balance equal to the open amount takes the first path and ends at exactly
                    // 0, so the next block sees the amount already spent.
                    if (Neg_CG_SetOffLoss_Over30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_Over30 = Neg_CG_SetOffLoss_Over30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = Neg_CG_SetOffLoss_Over30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_Over30;
                        Neg_CG_SetOffLoss_Over30 = 0.0;
                    }

                    // LT_112AUnder20Per is visited here for the last time; column 3 and columns 8
                    // to 11 never use it.
                    if (Pos_CG_SetOffLoss_LT_112AUnder20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_LT_112AUnder20Per = Pos_CG_SetOffLoss_LT_112AUnder20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = Pos_CG_SetOffLoss_LT_112AUnder20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_LT_112AUnder20Per;
                        Pos_CG_SetOffLoss_LT_112AUnder20Per = 0.0;
                    }

                    if (Neg_CG_SetOffLoss_Under30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_Under30 = Neg_CG_SetOffLoss_Under30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = Neg_CG_SetOffLoss_Under30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_Under30;
                        Neg_CG_SetOffLoss_Under30 = 0.0;
                    }

                    if (Pos_CG_SetOffLoss_Over30 >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = POSNBFLOSSUnlist;
                        Pos_CG_SetOffLoss_Over30 = Pos_CG_SetOffLoss_Over30 - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = Pos_CG_SetOffLoss_Over30;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_CG_SetOffLoss_Over30;
                        Pos_CG_SetOffLoss_Over30 = 0.0;
                    }

                    // Row 4's balance is visited here for the last time, after columns 5, 4 and 3;
                    // column 6 skips it.
                    if (Pos_SetOffLoss_LT_112AOver20Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = POSNBFLOSSUnlist;
                        Pos_SetOffLoss_LT_112AOver20Per = Pos_SetOffLoss_LT_112AOver20Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = Pos_SetOffLoss_LT_112AOver20Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Pos_SetOffLoss_LT_112AOver20Per;
                        Pos_SetOffLoss_LT_112AOver20Per = 0.0;
                    }

                    // Neg LT_112A125Per is the final balance the method touches; nothing after
                    // this reads the local balances.
                    if (Neg_CG_SetOffLoss_LT_112A125Per >= POSNBFLOSSUnlist)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = POSNBFLOSSUnlist;
                        Neg_CG_SetOffLoss_LT_112A125Per = Neg_CG_SetOffLoss_LT_112A125Per - POSNBFLOSSUnlist;
                        POSNBFLOSSUnlist = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = Neg_CG_SetOffLoss_LT_112A125Per;
                        POSNBFLOSSUnlist = POSNBFLOSSUnlist - Neg_CG_SetOffLoss_LT_112A125Per;
                        Neg_CG_SetOffLoss_LT_112A125Per = 0.0;
                    }
                }
            }

            // Publishes column 12 of the set-off sheet into column 1 of sprCurrYearSetoff_Sheet1
            // and matching text boxes. The figures are read again from the sheet with Val; the
            // local balances reduced above are not used, and this method writes nothing into
            // column 12, so what is copied is what the sheet holds there now. Source rows 1, 3, 4,
            // 5, 6, 8 and 9 go to rows 4 to 10, while source rows 2 and 7 go to rows 14 and 15.
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Each text box gets the same number as the grid cell assigned just before it,
            // formatted by Conversions.ToString, so the two agree after this method returns.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            // Row 4's figure, the one whose place in the walking order the STCGApp option moves,
            // is published to row 6 and txtSTCGAppRate whatever the option value.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            // Source row 6 goes to row 8 and source row 8 to row 9; source row 7 is skipped here
            // and placed at row 15 further down.
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            // Under30 from source row 2 is placed out of sequence at row 14, and Neg Under30 from
            // source row 7 at row 15 just after it.
            sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
        }
    }
}
