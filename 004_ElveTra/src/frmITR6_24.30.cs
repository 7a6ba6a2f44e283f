/*
 * Sets loss amounts from row 0 of the set-off grid against the gain totals in column 10, rows 1 to
 * 7, one loss column at a time. Each loss column visits its own fixed list of gain rows in a fixed
 * order. At each row it takes the smaller of the remaining loss and the remaining gain, writes
 * that amount into the cell where the gain row meets the loss column, and lowers both running
 * values. The remaining gains are locals shared by every loss column, so a gain used up by an
 * earlier block is not there for a later one, and the order of the blocks decides the result.
 * Afterwards the gain totals, as first read from column 10, are copied into column 1 of the
 * current-year sheet and into text boxes. Two Advance handlers add one row to a sheet when the
 * grid advances forward.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24
        : Form
    {

        private SheetView _sprSch10AA_Sheet1;

        private SheetView _sprSchUD_Sheet1;

        /// <summary>
        /// Backing field for sprCurrYearSetoff_Sheet1. Both set-off methods copy the column-10 gain
        /// totals into column 1 of this sheet, using rows 6 to 12.
        /// </summary>
        private SheetView _sprCurrYearSetoff_Sheet1;

        /// <summary>
        /// Both accessors are marked Synchronized, so each get or set takes a lock on the form
        /// instance and waits for any other synchronized member of the same form.
        /// </summary>
        internal virtual SheetView sprCurrYearSetoff_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for sprCGSetOffLOsses_Sheet1, the grid both set-off methods read and
        /// write. Row 0 holds one loss amount per column, column 10 holds gain totals in rows 1 to
        /// 7, and the cells in between receive the amounts set off.
        /// </summary>
        private SheetView _sprCGSetOffLOsses_Sheet1;

        /// <summary>
        /// Same synchronized wrapper as sprCurrYearSetoff_Sheet1. Every cell access in the set-off
        /// methods goes through this getter, so each access takes the instance lock briefly.
        /// </summary>
        internal virtual SheetView sprCGSetOffLOsses_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        private TextBox _txtSTCGDTAARate;

        private TextBox _txtLTCGDTAARate;

        /// <summary>
        /// Full set-off over loss columns 3 to 9 and gain rows 1 to 7. The blocks run in the order
        /// column 4, 3, 5, 7, 8, 9 and then 6, so column 6 only gets what all the others left.
        /// Results go into the grid cells and the current-year sheet. The loss and gain amounts
        /// left in the locals are dropped when the method returns.
        /// </summary>
        private void CGSetOff()
        {
            // Running gains, one per column-10 row: stcg15Gain row 1, stcg30Gain row 2,
            // stcgAppRateGain row 3, stcgDtaaGain row 4, ltcg15Gain row 5, ltcg20Gain row 6,
            // ltcgDtaaGain row 7. The zero starting values are overwritten by the reads below.
            double stcg15Gain = 0d;
            double stcg30Gain = 0d;
            double stcgAppRateGain = 0d;
            double ltcg15Gain = 0d;
            double ltcg20Gain = 0d;
            double stcgDtaaGain = 0d;
            double ltcgDtaaGain = 0d;
            // Each lossColN holds the row-0 amount of grid column N. It is lowered as it is set
            // off, and a value of 0 means that column has nothing left to place.
            double lossCol3 = 0d;
            double lossCol4 = 0d;
            double lossCol5 = 0d;
            double lossCol7 = 0d;
            double lossCol8 = 0d;
            double lossCol6 = 0d;
            double lossCol9 = 0d;

            // Conversion.Val reads the leading numeric part of the text and gives 0 for blank or
            // non-numeric text, so an empty loss cell just makes its block skip. For example,
            // "1200abc" reads as 1200.
            lossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            lossCol4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            lossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            lossCol6 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            lossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            lossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            lossCol9 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);


            //All Fields Clearing
            int row = 1;

            // Blanks rows 1 to 7 in columns 3, 4, 5, 7 and 8, so amounts from an earlier run are
            // not left behind when a block skips a cell. Columns 6 and 9 are not blanked here, and
            // the inputs in row 0 and column 10 are left untouched.
            do
            {
                sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
                // The do-while runs exactly seven times, for rows 1 to 7. checked makes an
                // overflow throw rather than wrap.
                row = checked(row + 1);
            }
            while (row <= 7);


            stcg15Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value); // STGL3YTGAR
            stcg30Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value); // STGL3YT30
            stcgAppRateGain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value); // STGL3YTGNA
            stcgDtaaGain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value); // STGL3YTGDA
            ltcg15Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value); // LTGL3YT15
            ltcg20Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value); // LTGL3YT20
            ltcgDtaaGain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value); // LTGL3YTDA

            // Loss column 4 is matched against rows 1, 3, 4, 5, 6 and 7 in that order and never
            // touches row 2. Example: a loss of 1000 with row-1 gain 600, row-3 gain 300 and row-4
            // gain 500 writes 600, 300 and 100, leaving 400 of row 4 for later columns.
            if (lossCol4 > 0d)
            {
                if (stcg15Gain > 0d)
                {
                    // The step repeated throughout: if the gain covers the remaining loss, write
                    // the whole loss into the cell, lower the gain by it and zero the loss;
                    // otherwise write the whole gain, lower the loss by it and zero the gain.
                    if (stcg15Gain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
                        stcg15Gain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stcg15Gain;
                        lossCol4 -= stcg15Gain;
                        stcg15Gain = 0d;
                    }
                }

                // The later steps in this block do not recheck lossCol4 > 0. Once the loss is used
                // up, any further positive gain still takes the first branch and writes 0 into its
                // cell. Example: loss exhausted at row 1 and row-3 gain 300: 300 >= 0, so cell
                // [3,4] gets 0 and the gain stays 300.
                if (stcgAppRateGain > 0d)
                {
                    if (stcgAppRateGain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
                        stcgAppRateGain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stcgAppRateGain;
                        lossCol4 -= stcgAppRateGain;
                        stcgAppRateGain = 0d;
                    }
                }

                if (stcgDtaaGain > 0d)
                {
                    if (stcgDtaaGain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
                        stcgDtaaGain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = stcgDtaaGain;
                        lossCol4 -= stcgDtaaGain;
                        stcgDtaaGain = 0d;
                    }
                }

                if (ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
                        ltcg15Gain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = ltcg15Gain;
                        lossCol4 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }

                if (ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
                        ltcg20Gain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltcg20Gain;
                        lossCol4 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }

                if (ltcgDtaaGain > 0d)
                {
                    if (ltcgDtaaGain >= lossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
                        ltcgDtaaGain -= lossCol4;
                        lossCol4 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltcgDtaaGain;
                        lossCol4 -= ltcgDtaaGain;
                        ltcgDtaaGain = 0d;
                    }
                }
            }

            // Loss column 3 goes to rows 2, 3 and 4, then 5, 6 and 7, and never uses row 1. The
            // gains it sees are what column 4 left. For example, if column 4 used up row 3, the
            // row-3 step is skipped here.
            if (lossCol3 > 0d)
            {
                if (stcg30Gain > 0d)
                {
                    if (stcg30Gain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
                        stcg30Gain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stcg30Gain;
                        lossCol3 -= stcg30Gain;
                        stcg30Gain = 0d;
                    }
                }

                if (stcgAppRateGain > 0d)
                {
                    if (stcgAppRateGain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
                        stcgAppRateGain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcgAppRateGain;
                        lossCol3 -= stcgAppRateGain;
                        stcgAppRateGain = 0d;
                    }
                }

                if (stcgDtaaGain > 0d)
                {
                    if (stcgDtaaGain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
                        stcgDtaaGain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = stcgDtaaGain;
                        lossCol3 -= stcgDtaaGain;
                        stcgDtaaGain = 0d;
                    }
                }

                // The long-term steps test lossCol3 > 0, so once the loss is gone they leave their
                // cells blank instead of writing 0. The short-term steps above have no such test
                // and can write 0.
                if (lossCol3 > 0d && ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
                        ltcg15Gain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltcg15Gain;
                        lossCol3 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }

                if (lossCol3 > 0d && ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
                        ltcg20Gain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg20Gain;
                        lossCol3 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }

                if (lossCol3 > 0d && ltcgDtaaGain > 0d)
                {
                    if (ltcgDtaaGain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
                        ltcgDtaaGain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltcgDtaaGain;
                        lossCol3 -= ltcgDtaaGain;
                        ltcgDtaaGain = 0d;
                    }
                }
            }

            // Loss column 5 starts with row 6, then goes to rows 1, 5, 4 and 7, and skips rows 2
            // and 3. The row-1 step lacks the lossCol5 > 0 test, so if row 6 covered the whole
            // loss, a positive row-1 gain gets 0 written into [1,5].
            if (lossCol5 > 0d)
            {
                if (lossCol5 > 0d && ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
                        ltcg20Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg20Gain;
                        lossCol5 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }

                if (stcg15Gain > 0d)
                {
                    if (stcg15Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
                        stcg15Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg15Gain;
                        lossCol5 -= stcg15Gain;
                        stcg15Gain = 0d;
                    }
                }

                if (lossCol5 > 0d && ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
                        ltcg15Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = ltcg15Gain;
                        lossCol5 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }

                if (lossCol5 > 0d && stcgDtaaGain > 0d)
                {
                    if (stcgDtaaGain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
                        stcgDtaaGain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = stcgDtaaGain;
                        lossCol5 -= stcgDtaaGain;
                        stcgDtaaGain = 0d;
                    }
                }

                if (lossCol5 > 0d && ltcgDtaaGain > 0d)
                {
                    if (ltcgDtaaGain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
                        ltcgDtaaGain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltcgDtaaGain;
                        lossCol5 -= ltcgDtaaGain;
                        ltcgDtaaGain = 0d;
                    }
                }
            }


            // Loss column 7 reaches only rows 6 and 7. When a gain is not positive, its cell is
            // set to 0 rather than left blank, so after this block both [6,7] and [7,7] hold a
            // number.
            if (lossCol7 > 0d)
            {
                if (ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
                        ltcg20Gain -= lossCol7;
                        lossCol7 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg20Gain;
                        lossCol7 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }

                if (ltcgDtaaGain > 0d)
                {
                    if (ltcgDtaaGain >= lossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
                        ltcgDtaaGain -= lossCol7;
                        lossCol7 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltcgDtaaGain;
                        lossCol7 -= ltcgDtaaGain;
                        ltcgDtaaGain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
                }
            }



            // Loss column 8 uses rows 5 and 7 with the same explicit 0 for a non-positive gain.
            // The gains it sees are what columns 4, 3, 5 and 7 left.
            if (lossCol8 > 0d)
            {
                if (ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
                        ltcg15Gain -= lossCol8;
                        lossCol8 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = ltcg15Gain;
                        lossCol8 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }

                if (ltcgDtaaGain > 0d)
                {
                    if (ltcgDtaaGain >= lossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
                        ltcgDtaaGain -= lossCol8;
                        lossCol8 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltcgDtaaGain;
                        lossCol8 -= ltcgDtaaGain;
                        ltcgDtaaGain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }
            }

            // Loss column 9 uses rows 5 and 6. It runs after column 8, so the row-5 gain has
            // already been lowered by column 8's set-off.
            if (lossCol9 > 0d)
            {
                if (ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol9)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = lossCol9;
                        ltcg15Gain -= lossCol9;
                        lossCol9 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = ltcg15Gain;
                        lossCol9 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
                }

                if (ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol9)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
                        ltcg20Gain -= lossCol9;
                        lossCol9 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltcg20Gain;
                        lossCol9 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }
            }


            // Loss column 6 runs last and sees what every earlier block left. It visits rows 1, 2,
            // 3, 5, 6 and 7, skipping 4, and never tests the gain for being positive. Example:
            // loss 400 with row-1 gain 0 writes 0 to [1,6]. Row-2 gain 250 then writes 250,
            // leaving 150. Row-3 gain 500 writes 150. Later rows write 0.
            if (lossCol6 > 0d)
            {
                if (stcg15Gain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
                    stcg15Gain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stcg15Gain;
                    lossCol6 -= stcg15Gain;
                    stcg15Gain = 0d;
                }

                if (stcg30Gain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
                    stcg30Gain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stcg30Gain;
                    lossCol6 -= stcg30Gain;
                    stcg30Gain = 0d;
                }

                if (stcgAppRateGain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
                    stcgAppRateGain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stcgAppRateGain;
                    lossCol6 -= stcgAppRateGain;
                    stcgAppRateGain = 0d;
                }

                if (ltcg15Gain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
                    ltcg15Gain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = ltcg15Gain;
                    lossCol6 -= ltcg15Gain;
                    ltcg15Gain = 0d;
                }

                if (ltcg20Gain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
                    ltcg20Gain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltcg20Gain;
                    lossCol6 -= ltcg20Gain;
                    ltcg20Gain = 0d;
                }

                if (ltcgDtaaGain >= lossCol6)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
                    ltcgDtaaGain -= lossCol6;
                    lossCol6 = 0d;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltcgDtaaGain;
                    lossCol6 -= ltcgDtaaGain;
                    ltcgDtaaGain = 0d;
                }
            }



            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value); //  STGL3YTGAR
            // Each text box gets the same column-10 total that goes into the current-year sheet on
            // the line above.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value); // STGL3YT30
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value); // STGL3YTGNA
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value); // STGL3YTGDA
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value); // LTGL3YT15
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value); // LTGL3YT20
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));

            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value); // LTGL3YTDA
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }

        /// <summary>
        /// Narrower set-off for loss columns 3, 5, 7 and 8 against gain rows 1, 3, 5 and 6, using
        /// the same step as CGSetOff. It then copies gain rows 1, 2, 3, 5 and 6 to current-year
        /// rows 6, 7, 8, 10 and 11. Current-year rows 9 and 12 and the two DTAA text boxes are not
        /// written by this method.
        /// </summary>
        private void CGSetOff21062023()
        {
            double stcg15Gain = 0d;
            double stcgAppRateGain = 0d;
            double ltcg15Gain = 0d;
            double ltcg20Gain = 0d;
            double lossCol3 = 0d;
            double lossCol5 = 0d;
            double lossCol7 = 0d;
            double lossCol8 = 0d;

            //All Fields Clearing
            int row = 1;

            // Same clearing as in CGSetOff: rows 1 to 7 in columns 3, 4, 5, 7 and 8.
            do
            {
                sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
                row = checked(row + 1);
            }
            while (row <= 7);

            // Here the losses are read after clearing. This gives the same result because the
            // clearing loop starts at row 1 and never touches the row-0 inputs.
            lossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            lossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            lossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            lossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            // Only gain rows 1, 3, 5 and 6 are loaded. Rows 2, 4 and 7 get no set-off at all in
            // this method.
            stcg15Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            stcgAppRateGain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            ltcg15Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            ltcg20Gain = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            // The column-3 order differs from CGSetOff: row 3 first, then row 6 before row 5.
            // Example: loss 800 with row-3 gain 0, row-6 gain 500 and row-5 gain 1000 gives [6,3]
            // = 500 and [5,3] = 300, leaving 700 of row 5 for columns 5 and 8.
            if (lossCol3 > 0d)
            {
                if (stcgAppRateGain > 0d)
                {
                    if (stcgAppRateGain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
                        stcgAppRateGain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcgAppRateGain;
                        lossCol3 -= stcgAppRateGain;
                        stcgAppRateGain = 0d;
                    }
                }

                if (lossCol3 > 0d && ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
                        ltcg20Gain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg20Gain;
                        lossCol3 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }

                if (lossCol3 > 0d && ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
                        ltcg15Gain -= lossCol3;
                        lossCol3 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltcg15Gain;
                        lossCol3 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }
            }

            // Column 5 uses row 6, then row 1, then row 5, the same order as in CGSetOff without
            // the DTAA rows. The row-1 step can again write 0 once the loss is used up.
            if (lossCol5 > 0d)
            {
                if (lossCol5 > 0d && ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
                        ltcg20Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg20Gain;
                        lossCol5 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }

                if (stcg15Gain > 0d)
                {
                    if (stcg15Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
                        stcg15Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg15Gain;
                        lossCol5 -= stcg15Gain;
                        stcg15Gain = 0d;
                    }
                }

                if (lossCol5 > 0d && ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
                        ltcg15Gain -= lossCol5;
                        lossCol5 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = ltcg15Gain;
                        lossCol5 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }
            }

            // Column 7 reaches only row 6, taking what columns 3 and 5 left there. It writes 0
            // when no positive row-6 gain remains.
            if (lossCol7 > 0d)
            {
                if (ltcg20Gain > 0d)
                {
                    if (ltcg20Gain >= lossCol7)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
                        ltcg20Gain -= lossCol7;
                        lossCol7 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg20Gain;
                        lossCol7 -= ltcg20Gain;
                        ltcg20Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                }
            }

            // Column 8 reaches only row 5 and takes what columns 3 and 5 left. It writes 0 when no
            // positive row-5 gain remains.
            if (lossCol8 > 0d)
            {
                if (ltcg15Gain > 0d)
                {
                    if (ltcg15Gain >= lossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
                        ltcg15Gain -= lossCol8;
                        lossCol8 = 0d;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = ltcg15Gain;
                        lossCol8 -= ltcg15Gain;
                        ltcg15Gain = 0d;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                }
            }
            // These copy the column-10 totals as read, not what is left after set-off. Row 2 is
            // shown even though no loss is set against it in this method.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
        }

        /// <summary>
        /// Handler for the grid's Advance event. When it advances forward (AdvanceNext true), the
        /// sheet gains one row so entry can continue. Moving backward leaves the row count
        /// unchanged, and checked makes the row count throw on overflow rather than wrap.
        /// </summary>
        private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet = sprSchUD_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        /// <summary>
        /// Same handler for the 10AA sheet: it adds one row when the grid advances forward and does
        /// nothing when it moves backward.
        /// </summary>
        private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet = sprSch10AA_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }
    }
}
