/*
 * Matches nine amounts read from row 0 of sprCGSetOffLOsses_Sheet1 (columns 3 to 11) against nine
 * balances read from column 12 (rows 1 to 9), and records each absorbed part in a row 1–9 cell of
 * that amount's own column. The amounts are taken one after another, and each is drawn down
 * through an ordered list of balances. Balances shrink as they are used, so an amount handled
 * earlier gets first claim on a balance it shares with later ones. An option row keyed STCGApp in
 * TPITRMod1.dtOption chooses between two orders for the first three amounts. Finally the column-12
 * values are copied to sprCurrYearSetoff_Sheet1 and to nine text boxes.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Takes no parameters and returns nothing. All input comes from sheet cells and the option
        /// table, and all output goes to cells and text boxes. Local doubles carry the running
        /// values, so a balance that one amount has reduced is seen reduced by every later amount
        /// within the same call. Nothing carries over between calls except what has been written to
        /// the sheets.
        /// </summary>
        private void CGSetOff()
        {
            
            // ST15, ST20, ST30, STDTAALoss, STApp, LTCU10, LTCG20, LTCG125 and LTCG10 hold what is
            // still unabsorbed of each row-0 amount. The Bf…, BFST… and BfLTU/BfSTAPP locals hold
            // what is left of each column-12 balance. With non-negative inputs, both kinds only
            // move down toward zero in the steps below.
            double Bf15, BFST20;
            double ST20;
            double Bf20;
            double LTCG20;
            double LTCG10;
            double Bf10;
            double BfLTU;
            double STDTAALoss;
            double STApp;
            double Bf30;
            double ST15;
            double ST30;
            double BfSTAPP;
            double LTCU10;
            double LTCG125;
            double BFST125;
            double Bf125;
            // Every local gets a real value from a sheet cell further down. These zeros only give
            // each one a definite value before that read.
            Bf15 = 0.0;
            Bf20 = 0.0;
            Bf30 = 0.0;
            Bf10 = 0.0;
            Bf125 = 0.0;
            BFST20 = 0.0;
            BFST125 = 0.0;
            BfLTU = 0.0;
            BfSTAPP = 0.0;
            ST15 = 0.0;
            ST20 = 0.0;
            ST30 = 0.0;
            STDTAALoss = 0.0;
            STApp = 0.0;
            LTCG20 = 0.0;
            LTCG10 = 0.0;
            LTCG125 = 0.0;
            LTCU10 = 0.0;
            // Row 0 holds the amounts, one per column: 3 is ST15, 4 ST20, 5 ST30, 6 STDTAALoss, 7
            // STApp, 8 LTCU10, 9 LTCG20, 10 LTCG125, 11 LTCG10. Val reads the leading number of a
            // text value and gives 0 for a blank or non-numeric cell. A cell holding text such as
            // 1,500 reads as 1, because Val stops at the comma.
            ST15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            ST20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            ST30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            STDTAALoss = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            STApp = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            // Each amount's whole block is skipped when its value reads as 0, because every block
            // below opens with an amount > 0 test.
            LTCU10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            LTCG20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            LTCG125 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            LTCG10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            
            // Rows 1 to 9 of columns 3, 4, 5 and 7 to 11 are blanked before new figures go in. A
            // cell that this run does not reach, because its amount is zero or already used up,
            // then shows empty rather than a figure from an earlier call. Row 0 and column 12 lie
            // outside this range, so the inputs are left as they are.
            long loopTo = 9L;
            // loopTo is a long and i is an int. The comparison widens i, and checked() would only
            // throw on int overflow, which a bound of 9 never reaches.
            for (int i = 1; i <= loopTo; i = checked(i + 1))
            {
                // These columns match the row-0 amount columns, so each cleared cell is a place
                // where some balance's share of that amount may be written below.
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            Bf15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);


            // Bf20 is drawn on by ST30, ST15, STDTAALoss and STApp, and never by ST20 or the
            // LTCU10/LTCG blocks. It is ST30's first choice when the option is off and its second
            // when the option is on.
            Bf20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);

            // Bf30 is never offered to ST30. It is the first choice of ST20, ST15, STDTAALoss and
            // STApp in both branches.
            Bf30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);

            // BfSTAPP is the balance whose place depends on the option read below. It comes early
            // in the ST30, ST20 and ST15 lists when the option is on, and sixth in each when it is
            // off. STDTAALoss never draws on it, and STApp reaches it only as its seventh choice.
            BfSTAPP = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);

            
            // Bf125 serves ST30, ST20, ST15 and STDTAALoss, always as their seventh choice, just
            // before BfLTU. It is not offered to STApp or to any LTCU10/LTCG block.
            Bf125 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);

            
            // Bf10 is drawn on by every block except LTCU10. A large ST30, ST20 or ST15 can
            // therefore use it up before LTCG125, LTCG20 or LTCG10 get a turn.
            Bf10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);

            // BFST20 appears in every block except LTCG20.
            BFST20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);

            // BFST125 appears in every block except LTCG125. It is the first choice of LTCU10,
            // LTCG20 and LTCG10.
            BFST125 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);

           
            // BfLTU is the final choice of every block that uses it, which is every block except
            // LTCG10.
            BfLTU = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            // Holds the option's KeyValue as text until the Boolean test below.
            string FirstCarryforward;
            // dtOption is a DataTable queried with a filter expression. Select returns every row
            // whose KeyName is STCGApp, and only the first row's KeyValue is used. The query runs
            // twice, once to test for a match and once to read it. With no matching row the text
            // "False" is used, so the second ordering is the default.
            if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
            {
                FirstCarryforward = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                FirstCarryforward = "False";
            }
            // Conversions.ToBoolean accepts "True" or "False" in any letter case and numeric text
            // (non-zero is true). Any other text throws InvalidCastException. Both branches run
            // the same nine blocks in the same sequence, and they differ only in where BfSTAPP is
            // tried within the ST30, ST20 and ST15 blocks.
            if (Conversions.ToBoolean(FirstCarryforward))
            {
                // Every step in every block works the same way. If the balance covers what is left
                // of the amount, that remainder goes into the cell, the balance drops by it, and
                // the amount becomes 0. Otherwise the whole balance goes into the cell, the amount
                // drops by it, and the balance becomes 0. Example: ST30 = 500, BfSTAPP = 200 and
                // Bf20 = 450 write 200 and then 300 in column 5, leaving ST30 = 0, BfSTAPP = 0 and
                // Bf20 = 150 for the later blocks.
                if (ST30 > (double)0)
                {
                    // With the option on, ST30 draws on BfSTAPP before any other balance, ahead of
                    // Bf20.
                    if (BfSTAPP > (double)0)
                    {
                        // The >= test sends a tie to this branch. With ST30 = BfSTAPP = 100, the
                        // cell gets 100 and both end at 0.
                        if (BfSTAPP >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = ST30;
                            BfSTAPP -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = BfSTAPP;
                            ST30 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // None of the steps after the first in this block re-tests ST30. Once ST30 is
                    // 0, a positive balance still enters, passes its balance >= 0 test and gets 0
                    // written to its column-5 cell while keeping its full value. Such cells
                    // therefore show 0 instead of staying blank.
                    if (Bf20 > (double)0)
                    {
                        if (Bf20 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = ST30;
                            Bf20 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Bf20;
                            ST30 -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // BFST125 is ST30's third choice here and its second in the other branch.
                    // Whatever ST30 takes from it is gone before LTCU10, LTCG20 and LTCG10, which
                    // each try it first.
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ST30;
                            BFST125 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = BFST125;
                            ST30 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // Bf15 is drawn on by ST30, ST20, STDTAALoss and STApp, but not by ST15 or any
                    // LTCU10/LTCG block.
                    if (Bf15 > (double)0)
                    {
                        if (Bf15 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = ST30;
                            Bf15 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Bf15;
                            ST30 -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // Trace: ST30 = 1000 with only BFST20 = 300 and Bf10 = 900 positive writes 300
                    // in row 7 and 700 in row 6 of column 5, leaving Bf10 = 200.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ST30;
                            BFST20 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = BFST20;
                            ST30 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Bf10 is reduced here before any LTCG block runs, since those come later in
                    // the sequence.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ST30;
                            Bf10 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = Bf10;
                            ST30 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // Bf125 and BfLTU are ST30's last two choices. Any ST30 still left after BfLTU
                    // is dropped, because the locals are never written back to the sheet.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = ST30;
                            Bf125 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = Bf125;
                            ST30 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // What BfLTU keeps after this step passes on to ST20, ST15 and the later
                    // blocks.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ST30;
                            BfLTU -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = BfLTU;
                            ST30 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // ST20 starts with Bf30 and never draws on Bf20. Its BFST125, BFST20, Bf10 and
                // BfLTU steps also test ST20 > 0, so once ST20 is used up those cells stay blank.
                // Its BfSTAPP, Bf15 and Bf125 steps have no such test and write 0 when their
                // balance is positive.
                if (ST20 > (double)0)
                {
                    // Example: ST20 = 400 with Bf30 = 250 puts 250 in row 3 of column 4 and leaves
                    // ST20 = 150 for BfSTAPP and the rest.
                    if (Bf30 > (double)0)
                    {
                        if (Bf30 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = ST20;
                            Bf30 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = Bf30;
                            ST20 -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // In this branch BfSTAPP is ST20's second choice, right after Bf30. The other
                    // branch moves it to sixth, after Bf10.
                    if (BfSTAPP > (double)0)
                    {
                        if (BfSTAPP >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = ST20;
                            BfSTAPP -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BfSTAPP;
                            ST20 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // Because ST20 is re-checked here, an exhausted amount leaves row 8 of column
                    // 4 blank rather than 0.
                    if (ST20 > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ST20;
                            BFST125 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BFST125;
                            ST20 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // This step has no ST20 re-check. A positive Bf15 arriving after ST20 is
                    // already 0 produces a 0 in row 1 of column 4.
                    if (Bf15 > (double)0)
                    {
                        if (Bf15 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = ST20;
                            Bf15 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = Bf15;
                            ST20 -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // Example: ST20 = 50 arriving with BFST20 = 30 and Bf10 = 40 writes 30 in row
                    // 7, then 20 in row 6, leaving Bf10 = 10.
                    if (ST20 > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ST20;
                            BFST20 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BFST20;
                            ST20 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Bf10 follows BFST20 in every short list that holds both, so BFST20 is always
                    // consumed first between the two.
                    if (ST20 > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ST20;
                            Bf10 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = Bf10;
                            ST20 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // Bf125 comes before BfLTU in every block that uses both, and this step writes
                    // 0 in row 5 when ST20 is already used up.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ST20;
                            Bf125 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = Bf125;
                            ST20 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // Whatever ST20 has left after BfLTU is discarded when the method ends.
                    if (ST20 > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ST20;
                            BfLTU -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BfLTU;
                            ST20 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // ST15 has the same shape as ST20 but never draws on Bf15. With the option on, its
                // order is Bf30, BfSTAPP, Bf20, BFST125, BFST20, Bf10, Bf125, BfLTU.
                if (ST15 > (double)0)
                {
                    // ST20 may already have cut Bf30, and ST30 may have cut Bf20, before ST15 sees
                    // either one.
                    if (Bf30 > (double)0)
                    {
                        if (Bf30 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = ST15;
                            Bf30 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = Bf30;
                            ST15 -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // BfSTAPP may reach this step at 0 after ST30 and ST20. The > 0 test then
                    // skips it and row 4 of column 3 stays blank.
                    if (BfSTAPP > (double)0)
                    {
                        if (BfSTAPP >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ST15;
                            BfSTAPP -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = BfSTAPP;
                            ST15 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // This step has no ST15 re-check, so with ST15 already used up a positive Bf20
                    // leaves 0 in row 2 of column 3.
                    if (Bf20 > (double)0)
                    {
                        if (Bf20 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = ST15;
                            Bf20 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = Bf20;
                            ST15 -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // From here on, the BFST125, BFST20, Bf10 and BfLTU steps re-check ST15, while
                    // the Bf125 step does not.
                    if (ST15 > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ST15;
                            BFST125 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = BFST125;
                            ST15 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // Example: ST15 = 120 arriving with BFST20 = 80 and Bf10 = 60 writes 80 in row
                    // 7 and 40 in row 6, leaving Bf10 = 20.
                    if (ST15 > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ST15;
                            BFST20 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = BFST20;
                            ST15 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Bf10 may be reduced here, so LTCG125, LTCG20 and LTCG10 later see what is
                    // left.
                    if (ST15 > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ST15;
                            Bf10 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = Bf10;
                            ST15 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // This step has no ST15 guard, so it may write 0 in row 5 of column 3.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ST15;
                            Bf125 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = Bf125;
                            ST15 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // This is ST15's last step. What BfLTU keeps afterwards goes on to STDTAALoss
                    // and the later blocks.
                    if (ST15 > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ST15;
                            BfLTU -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = BfLTU;
                            ST15 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }


                // STDTAALoss uses the same order in both branches: Bf30, BFST125, Bf20, Bf15,
                // BFST20, Bf10, Bf125, BfLTU. BfSTAPP is not in its list. Every step re-checks
                // STDTAALoss > 0, so the first inner test repeats the outer one and cells stay
                // blank once the amount is used up.
                if (STDTAALoss > (double)0)
                {

                    // Example: STDTAALoss = 300 with Bf30 = 100 left and BFST125 = 500 left puts
                    // 100 in row 3 and 200 in row 8 of column 6, leaving BFST125 = 300.
                    if (STDTAALoss > (double)0 && Bf30 > (double)0)
                    {
                        if (Bf30 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = STDTAALoss;
                            Bf30 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = Bf30;
                            STDTAALoss -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // Here BFST125 comes before Bf20, while the ST30 blocks try Bf20 first.
                    if (STDTAALoss > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = STDTAALoss;
                            BFST125 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = BFST125;
                            STDTAALoss -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // Bf20 reaches this step after ST30 and ST15 may have drawn on it.
                    if (STDTAALoss > (double)0 && Bf20 > (double)0)
                    {
                        if (Bf20 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = STDTAALoss;
                            Bf20 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = Bf20;
                            STDTAALoss -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // STDTAALoss is the last block to use Bf15 before STApp.
                    if (STDTAALoss > (double)0 && Bf15 > (double)0)
                    {
                        if (Bf15 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = STDTAALoss;
                            Bf15 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = Bf15;
                            STDTAALoss -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // BFST20 may already have been reduced by ST30, ST20 or ST15 by this point.
                    if (STDTAALoss > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = STDTAALoss;
                            BFST20 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = BFST20;
                            STDTAALoss -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Whatever this step leaves in Bf10 is what LTCG125, LTCG20 and LTCG10 can
                    // still draw on.
                    if (STDTAALoss > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = STDTAALoss;
                            Bf10 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = Bf10;
                            STDTAALoss -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // This is the last block that draws on Bf125, and its remainder is never used
                    // again.
                    if (STDTAALoss > (double)0 && Bf125 > (double)0)
                    {
                        if (Bf125 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = STDTAALoss;
                            Bf125 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = Bf125;
                            STDTAALoss -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // STDTAALoss still left after BfLTU is dropped, like any other unabsorbed
                    // amount.
                    if (STDTAALoss > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = STDTAALoss;
                            BfLTU -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = BfLTU;
                            STDTAALoss -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }

                    
                }

                // LTCU10 draws only on BFST125, BFST20 and BfLTU, in that order. Each step has an
                // else that writes 0 when its balance is not positive. Whenever LTCU10 starts out
                // positive, rows 8, 7 and 9 of column 8 therefore all receive a number.
                if (LTCU10 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        // BFST125 may reach this block already reduced by every earlier block,
                        // since all of them except none of the LT blocks before it can draw on it.
                        if (BFST125 >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCU10;
                            BFST125 -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = BFST125;
                            LTCU10 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }

                    // If BFST125 already covered LTCU10, this step finds LTCU10 = 0 and writes 0,
                    // whether or not BFST20 is positive.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCU10;
                            BFST20 -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = BFST20;
                            LTCU10 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }

                    // Example: LTCU10 = 900 with BFST125 = 0, BFST20 = 400 and BfLTU = 1000 writes
                    // 0, 400 and 500 in rows 8, 7 and 9 of column 8, leaving BfLTU = 500.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCU10;
                            BfLTU -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = BfLTU;
                            LTCU10 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // LTCG125 uses BFST20, Bf10 and BfLTU with the same else-writes-0 shape, so rows
                // 7, 6 and 9 of column 10 all get a value. It runs after LTCU10, so BFST20 and
                // BfLTU arrive already reduced by it.
                if (LTCG125 > (double)0)
                {
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCG125;
                            BFST20 -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = BFST20;
                            LTCG125 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }

                    // Bf10 reaches this step after ST30, ST20, ST15 and STDTAALoss may have drawn
                    // on it.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCG125;
                            Bf10 -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = Bf10;
                            LTCG125 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }

                    // When BfLTU is 0 here, row 9 of column 10 gets an explicit 0 rather than
                    // staying blank.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCG125;
                            BfLTU -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = BfLTU;
                            LTCG125 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // LTCG20 uses BFST125, Bf10 and BfLTU and writes to column 9. It runs after
                // LTCG125, which may already have taken from Bf10 and BfLTU.
                if (LTCG20 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCG20;
                            BFST125 -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = BFST125;
                            LTCG20 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }

                    // Example: LTCG20 = 300 with BFST125 = 100 and Bf10 = 500 writes 100 in row 8
                    // and 200 in row 6, leaving Bf10 = 300 for LTCG10.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCG20;
                            Bf10 -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = Bf10;
                            LTCG20 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }

                    // LTCG20 is the last block to draw on BfLTU before STApp.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCG20;
                            BfLTU -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = BfLTU;
                            LTCG20 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // LTCG10 takes from BFST125, BFST20 and Bf10 and has no BfLTU step. Whenever
                // LTCG10 starts out positive, rows 8, 7 and 6 of column 11 all get a value.
                if (LTCG10 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LTCG10;
                            BFST125 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = BFST125;
                            LTCG10 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }

                    // BFST20 has been available to every earlier block except LTCG20, so little
                    // may be left of it here.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LTCG10;
                            BFST20 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = BFST20;
                            LTCG10 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }

                    // Whatever LTCG10 still holds after Bf10 is dropped.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LTCG10;
                            Bf10 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = Bf10;
                            LTCG10 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // STApp is handled last and in the same order in both branches: Bf30, Bf20,
                // BFST125, Bf15, BFST20, Bf10, BfSTAPP, BfLTU, never Bf125. No step tests its
                // balance or STApp for > 0. Whenever STApp starts out positive, all eight column-7
                // cells in rows 3, 2, 8, 1, 7, 6, 4 and 9 get a value.
                if (STApp > (double)0)
                {
                    // With Bf30 = 0 and STApp = 250, the else branch writes 0, subtracts nothing
                    // and sets Bf30 to 0 again, so the amount passes on unchanged.
                    if (Bf30 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = STApp;
                        Bf30 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = Bf30;
                        STApp -= Bf30;
                        Bf30 = 0.0;
                    }

                    // Once STApp is 0, Bf20 >= 0 holds for any non-negative balance. This step and
                    // every later one then writes 0 and leaves its balance alone.
                    if (Bf20 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = STApp;
                        Bf20 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = Bf20;
                        STApp -= Bf20;
                        Bf20 = 0.0;
                    }

                    // BFST125 is STApp's third choice, reached only after Bf30 and Bf20 are spent.
                    if (BFST125 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = STApp;
                        BFST125 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = BFST125;
                        STApp -= BFST125;
                        BFST125 = 0.0;
                    }

                    // Bf15 is used here for the last time.
                    if (Bf15 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = STApp;
                        Bf15 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = Bf15;
                        STApp -= Bf15;
                        Bf15 = 0.0;
                    }

                    // Example: STApp = 600 reaching this step with BFST20 = 250 and Bf10 = 500
                    // writes 250 in row 7 and then 350 in row 6, leaving Bf10 = 150.
                    if (BFST20 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = STApp;
                        BFST20 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = BFST20;
                        STApp -= BFST20;
                        BFST20 = 0.0;
                    }

                    // This is the last use of Bf10 in the method.
                    if (Bf10 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = STApp;
                        Bf10 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = Bf10;
                        STApp -= Bf10;
                        Bf10 = 0.0;
                    }

                    // BfSTAPP is STApp's seventh choice whatever the option says.
                    if (BfSTAPP >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = STApp;
                        BfSTAPP -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = BfSTAPP;
                        STApp -= BfSTAPP;
                        BfSTAPP = 0.0;
                    }

                    // This is the final step. If STApp is larger than all eight balances together,
                    // the remainder is recorded in no cell.
                    if (BfLTU >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = STApp;
                        BfLTU -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = BfLTU;
                        STApp -= BfLTU;
                        BfLTU = 0.0;
                    }
                }
            }

            else
            {
                // With the option off, ST30 starts at Bf20 and reaches BfSTAPP only sixth, after
                // Bf10. Otherwise the steps match the first branch, including the missing ST30
                // re-checks that let positive balances record 0 once ST30 is used up.
                if (ST30 > (double)0)
                {
                    if (Bf20 > (double)0)
                    {
                        if (Bf20 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = ST30;
                            Bf20 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = Bf20;
                            ST30 -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // BFST125 is ST30's second choice here, so ST30 reaches it before any LT block
                    // does.
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ST30;
                            BFST125 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = BFST125;
                            ST30 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // Bf15 comes after BFST125 and before BFST20, the same relative order as in
                    // the other branch.
                    if (Bf15 > (double)0)
                    {
                        if (Bf15 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = ST30;
                            Bf15 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = Bf15;
                            ST30 -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // When ST30 is already 0, a positive BFST20 records 0 in row 7 of column 5.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ST30;
                            BFST20 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = BFST20;
                            ST30 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Bf10 is the last balance ST30 tries before BfSTAPP in this branch.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ST30;
                            Bf10 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = Bf10;
                            ST30 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // BfSTAPP is sixth here. Example: ST30 = 700, Bf10 = 500, BfSTAPP = 500 and
                    // the four earlier balances at 0 takes 500 from Bf10 and 200 from BfSTAPP,
                    // leaving BfSTAPP = 300. With the option on, the same inputs take 500 from
                    // BfSTAPP and 200 from Bf10.
                    if (BfSTAPP > (double)0)
                    {
                        if (BfSTAPP >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = ST30;
                            BfSTAPP -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = BfSTAPP;
                            ST30 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // Bf125 stays seventh in both branches, because only BfSTAPP moves.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = ST30;
                            Bf125 -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = Bf125;
                            ST30 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // Any ST30 still left after BfLTU is dropped.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= ST30)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ST30;
                            BfLTU -= ST30;
                            ST30 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = BfLTU;
                            ST30 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // ST20 here uses the order Bf30, BFST125, Bf15, BFST20, Bf10, BfSTAPP, Bf125,
                // BfLTU. It has the same ST20 re-checks on BFST125, BFST20, Bf10 and BfLTU as the
                // other branch.
                if (ST20 > (double)0)
                {
                    if (Bf30 > (double)0)
                    {
                        if (Bf30 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = ST20;
                            Bf30 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = Bf30;
                            ST20 -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // This guard keeps row 8 of column 4 blank if Bf30 alone covered ST20.
                    if (ST20 > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ST20;
                            BFST125 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = BFST125;
                            ST20 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // This step has no ST20 guard, so a positive Bf15 records 0 when ST20 is
                    // already used up.
                    if (Bf15 > (double)0)
                    {
                        if (Bf15 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = ST20;
                            Bf15 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = Bf15;
                            ST20 -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // BFST20 is still untouched by this block unless ST30 used it.
                    if (ST20 > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ST20;
                            BFST20 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = BFST20;
                            ST20 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Example: ST20 = 90 arriving with Bf10 = 60 writes 60 in row 6 and leaves 30
                    // for BfSTAPP.
                    if (ST20 > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ST20;
                            Bf10 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = Bf10;
                            ST20 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // BfSTAPP moved here, after Bf10. It has no ST20 guard, so it may record 0 in
                    // row 4.
                    if (BfSTAPP > (double)0)
                    {
                        if (BfSTAPP >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = ST20;
                            BfSTAPP -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = BfSTAPP;
                            ST20 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // Bf125 sits just before BfLTU, as in every block that uses both.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ST20;
                            Bf125 -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = Bf125;
                            ST20 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // ST20 left after this step is discarded.
                    if (ST20 > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= ST20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ST20;
                            BfLTU -= ST20;
                            ST20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = BfLTU;
                            ST20 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // ST15 here uses the order Bf30, Bf20, BFST125, BFST20, Bf10, BfSTAPP, Bf125,
                // BfLTU.
                if (ST15 > (double)0)
                {
                    if (Bf30 > (double)0)
                    {
                        if (Bf30 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = ST15;
                            Bf30 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = Bf30;
                            ST15 -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // This step has no ST15 re-check, so a positive Bf20 records 0 when Bf30
                    // already covered ST15.
                    if (Bf20 > (double)0)
                    {
                        if (Bf20 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = ST15;
                            Bf20 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = Bf20;
                            ST15 -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // BFST125 may already have been cut by ST30 and ST20 in this branch.
                    if (ST15 > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ST15;
                            BFST125 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = BFST125;
                            ST15 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // BFST20 is guarded by ST15 > 0, so its cell stays blank once ST15 is spent.
                    if (ST15 > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ST15;
                            BFST20 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = BFST20;
                            ST15 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // What this step leaves in Bf10 is carried into STDTAALoss and the LTCG
                    // blocks.
                    if (ST15 > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ST15;
                            Bf10 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = Bf10;
                            ST15 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // BfSTAPP comes after Bf10 for ST15 in this branch. It may write 0 in row 4 of
                    // column 3 when ST15 is already spent.
                    if (BfSTAPP > (double)0)
                    {
                        if (BfSTAPP >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = ST15;
                            BfSTAPP -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = BfSTAPP;
                            ST15 -= BfSTAPP;
                            BfSTAPP = 0.0;
                        }
                    }

                    // Bf125 has no ST15 guard here either.
                    if (Bf125 > (double)0)
                    {
                        if (Bf125 >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ST15;
                            Bf125 -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = Bf125;
                            ST15 -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // This is the last step for ST15 in this branch.
                    if (ST15 > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= ST15)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ST15;
                            BfLTU -= ST15;
                            ST15 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = BfLTU;
                            ST15 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // This block is identical to the STDTAALoss block of the first branch. Its result
                // depends on the option only through what the earlier blocks left in the balances.
                if (STDTAALoss > (double)0)
                {
                    // The inner STDTAALoss > 0 test repeats the outer one on this first step and
                    // matters only on the steps after it.
                    if (STDTAALoss > (double)0 && Bf30 > (double)0)
                    {
                        if (Bf30 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = STDTAALoss;
                            Bf30 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = Bf30;
                            STDTAALoss -= Bf30;
                            Bf30 = 0.0;
                        }
                    }

                    // Example: STDTAALoss = 50 with Bf30 = 0 and BFST125 = 80 writes 50 in row 8
                    // of column 6 and leaves BFST125 = 30.
                    if (STDTAALoss > (double)0 && BFST125 > (double)0)
                    {
                        if (BFST125 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = STDTAALoss;
                            BFST125 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = BFST125;
                            STDTAALoss -= BFST125;
                            BFST125 = 0.0;
                        }
                    }

                    // Bf20 is third for STDTAALoss in both branches.
                    if (STDTAALoss > (double)0 && Bf20 > (double)0)
                    {
                        if (Bf20 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = STDTAALoss;
                            Bf20 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = Bf20;
                            STDTAALoss -= Bf20;
                            Bf20 = 0.0;
                        }
                    }

                    // Bf15 follows Bf20 in this list.
                    if (STDTAALoss > (double)0 && Bf15 > (double)0)
                    {
                        if (Bf15 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = STDTAALoss;
                            Bf15 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = Bf15;
                            STDTAALoss -= Bf15;
                            Bf15 = 0.0;
                        }
                    }

                    // BFST20 comes after Bf15 for STDTAALoss.
                    if (STDTAALoss > (double)0 && BFST20 > (double)0)
                    {
                        if (BFST20 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = STDTAALoss;
                            BFST20 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = BFST20;
                            STDTAALoss -= BFST20;
                            BFST20 = 0.0;
                        }
                    }

                    // Bf10 reduced here is then seen by the LTCG blocks.
                    if (STDTAALoss > (double)0 && Bf10 > (double)0)
                    {
                        if (Bf10 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = STDTAALoss;
                            Bf10 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = Bf10;
                            STDTAALoss -= Bf10;
                            Bf10 = 0.0;
                        }
                    }

                    // This is the final use of Bf125 in this branch.
                    if (STDTAALoss > (double)0 && Bf125 > (double)0)
                    {
                        if (Bf125 >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = STDTAALoss;
                            Bf125 -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = Bf125;
                            STDTAALoss -= Bf125;
                            Bf125 = 0.0;
                        }
                    }

                    // STDTAALoss still left after BfLTU is dropped.
                    if (STDTAALoss > (double)0 && BfLTU > (double)0)
                    {
                        if (BfLTU >= STDTAALoss)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = STDTAALoss;
                            BfLTU -= STDTAALoss;
                            STDTAALoss = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = BfLTU;
                            STDTAALoss -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                }

                // These LT blocks match the first branch exactly, and each writes an explicit 0
                // for a balance that is not positive.
                if (LTCU10 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = LTCU10;
                            BFST125 -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = BFST125;
                            LTCU10 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }

                    // BFST20 is tried after BFST125 for LTCU10.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = LTCU10;
                            BFST20 -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = BFST20;
                            LTCU10 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }

                    // BfLTU is LTCU10's last choice.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCU10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = LTCU10;
                            BfLTU -= LTCU10;
                            LTCU10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = BfLTU;
                            LTCU10 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }

                // Same as the first branch: BFST20, Bf10 and BfLTU feed column 10.
                if (LTCG125 > (double)0)
                {
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = LTCG125;
                            BFST20 -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = BFST20;
                            LTCG125 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }

                    // Bf10 may already be 0 here, in which case row 6 of column 10 gets 0.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = LTCG125;
                            Bf10 -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = Bf10;
                            LTCG125 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }

                    // BfLTU has already been drawn on by LTCU10 and earlier blocks.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCG125)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = LTCG125;
                            BfLTU -= LTCG125;
                            LTCG125 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = BfLTU;
                            LTCG125 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }

                // Same as the first branch: BFST125, Bf10 and BfLTU feed column 9.
                if (LTCG20 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = LTCG20;
                            BFST125 -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = BFST125;
                            LTCG20 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }

                    // Bf10 has possibly been reduced by LTCG125 just before.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = LTCG20;
                            Bf10 -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = Bf10;
                            LTCG20 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }

                    // This is LTCG20's last choice.
                    if (BfLTU > (double)0)
                    {
                        if (BfLTU >= LTCG20)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = LTCG20;
                            BfLTU -= LTCG20;
                            LTCG20 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = BfLTU;
                            LTCG20 -= BfLTU;
                            BfLTU = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }

                // Same as the first branch: BFST125, BFST20 and Bf10 feed column 11.
                if (LTCG10 > (double)0)
                {
                    if (BFST125 > (double)0)
                    {
                        if (BFST125 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = LTCG10;
                            BFST125 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = BFST125;
                            LTCG10 -= BFST125;
                            BFST125 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }

                    // BFST20's remainder after this step is left for STApp.
                    if (BFST20 > (double)0)
                    {
                        if (BFST20 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = LTCG10;
                            BFST20 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = BFST20;
                            LTCG10 -= BFST20;
                            BFST20 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }

                    // LTCG10 still left after Bf10 is dropped.
                    if (Bf10 > (double)0)
                    {
                        if (Bf10 >= LTCG10)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = LTCG10;
                            Bf10 -= LTCG10;
                            LTCG10 = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = Bf10;
                            LTCG10 -= Bf10;
                            Bf10 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }

                // Same as the first branch's STApp block, so all eight column-7 cells get a value
                // whenever STApp starts out positive.
                if (STApp > (double)0)
                {
                    if (Bf30 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = STApp;
                        Bf30 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = Bf30;
                        STApp -= Bf30;
                        Bf30 = 0.0;
                    }

                    // Trace: STApp = 100 with Bf30 = 40 and Bf20 = 100 writes 40 in row 3, then 60
                    // in row 2, leaving Bf20 = 40.
                    if (Bf20 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = STApp;
                        Bf20 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = Bf20;
                        STApp -= Bf20;
                        Bf20 = 0.0;
                    }

                    // After STApp reaches 0, each later step writes 0.
                    if (BFST125 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = STApp;
                        BFST125 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = BFST125;
                        STApp -= BFST125;
                        BFST125 = 0.0;
                    }

                    // Bf15 is STApp's fourth choice.
                    if (Bf15 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = STApp;
                        Bf15 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = Bf15;
                        STApp -= Bf15;
                        Bf15 = 0.0;
                    }

                    // BFST20 is STApp's fifth choice.
                    if (BFST20 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = STApp;
                        BFST20 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = BFST20;
                        STApp -= BFST20;
                        BFST20 = 0.0;
                    }

                    // Bf10 is STApp's sixth choice.
                    if (Bf10 >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = STApp;
                        Bf10 -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = Bf10;
                        STApp -= Bf10;
                        Bf10 = 0.0;
                    }

                    // BfSTAPP is STApp's seventh choice.
                    if (BfSTAPP >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = STApp;
                        BfSTAPP -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = BfSTAPP;
                        STApp -= BfSTAPP;
                        BfSTAPP = 0.0;
                    }

                    // BfLTU is STApp's final choice.
                    if (BfLTU >= STApp)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = STApp;
                        BfLTU -= STApp;
                        STApp = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = BfLTU;
                        STApp -= BfLTU;
                        BfLTU = 0.0;
                    }
                }
            }

            // After either branch, column 12 rows 1 to 9 are copied into column 1 rows 3 to 11 of
            // sprCurrYearSetoff_Sheet1, each target row two below its source, and each value is
            // also shown in a text box. These reads go to the sheet, and this method never writes
            // column 12, so they carry the balances as they were at the start. The reduced locals
            // are not used again.
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            // Row 4 of column 12 goes to row 6 of the target sheet and to txtSTCGAppRate.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            // Row 5 goes to row 7 and to txtSTCGSpecialRateDTAA.
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            // Rows 6, 7 and 8 go to txtLTCG10Per, txtLTCG125Per and txtLTCG20Per, in that order.
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            // Row 9 is the last pair. Target row 11 is the lowest row this method writes on the
            // second sheet.
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
        }

    }
}
