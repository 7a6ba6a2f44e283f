/*
 * Splits capital-gains losses across income rows on the spreadsheet, then wires grid and form
 * events for this return form. CGSetOff reads seven loss amounts from row 0 of sprCGSetOffLOsses
 * and seven available amounts from column 10, rows 1 to 7. It then uses up each loss against those
 * rows in a fixed order and writes how much each row absorbed into that loss's column. The
 * remaining amounts carry from one loss block to the next, so the order of the blocks decides
 * which loss claims a row first. The event handlers add grid rows, record the spread last clicked
 * in the shared TPITRMod1.activeSpread, draw the tab headers, load saved JSON by return type and
 * keep running totals in text boxes.
 */
using System;
using System.Drawing;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR5U_24
    {
        /// <summary>
        /// Recomputes the whole set-off grid each time it runs: clears rows 1 to 7, reads fresh
        /// inputs, and fills each row with the part of every loss it absorbs. Results go to rows 1
        /// to 7 under the loss's column, and column 10 values go to sprCurrYearSetoff and the text
        /// boxes.
        /// </summary>
        private void CGSetOff()
        {
            // Each local holds what is still available in one row of column 10; they shrink as
            // each loss draws on them.
            double SetOff_63_67 = 0;
            var SetOff_63_68 = 0.0;
            double SetOff_63_69 = 0, SetOff_63_77 = 0;
            double SetOff_63_96 = 0, SetOff_63_97 = 0;
            double SetOff_63_105 = 0;

            // Row 0 holds the loss amounts, one per column: column 4 is this one, column 3 the
            // 15Perc loss, column 5 the 18Perc loss. Conversion.Val turns blank or non-numeric
            // cells into 0, so an empty cell skips its block.
            double lofstSTCG_8Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);

            double lofstSTCG_15Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            double lofstSTCG_18Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);


            // Column 7 feeds the 20Perc block, column 6 the 10Perc block and column 8 the 12_5Perc
            // block.
            double lofstLTCG_20Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            double lofstLTCG_10Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            double lofstLTCG_12_5Perc = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
          
            // Column 9 holds the real-estate loss; a value of 0 or below skips its block entirely.
            double lofstLTCGOfRealEstate = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);

            // The checked context makes integer overflow throw; the double arithmetic inside is
            // not affected by it.
            checked
            {
                int i;

                // Resets the absorbed amounts in columns 3, 4, 5, 7 and 8 for rows 1 to 7 so no
                // value from an earlier run stays on the grid.
                for (i = 1; i <= 7; i++)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                }
                SetOff_63_67 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
                SetOff_63_68 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
                SetOff_63_69 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
                // The row order differs from the name order: row 4 feeds SetOff_63_97 and row 5
                // feeds SetOff_63_77.
                SetOff_63_97 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
                SetOff_63_77 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
                SetOff_63_96 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
                SetOff_63_105 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);

                // Uses up the 8Perc loss against rows 1, 3, 4, 6, 5 and 7, in that order. Each
                // step takes the smaller of the loss left and the row's available amount, writes
                // it into column 4 of that row and subtracts it from both. Example: loss 100 with
                // rows 1, 3 and 4 holding 60, 30 and 50 gives cells of 60, 30 and 10, and leaves
                // 40 available on row 4.
                if (lofstSTCG_8Perc > 0.0)
                {
                    // Only rows with a positive amount take part. The loss is not re-checked
                    // between steps, so after it reaches 0, any later row with a positive amount
                    // still gets 0 written into column 4.
                    if (SetOff_63_67 > 0.0)  
                    {
                        // Taking the whole loss zeroes it. The row keeps the difference for the
                        // blocks further down.
                        if (SetOff_63_67 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_67 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            // The row cannot cover the loss, so it gives all it has and the rest
                            // of the loss moves on to the next row.
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = SetOff_63_67;
                            lofstSTCG_8Perc -= SetOff_63_67;
                            SetOff_63_67 = 0.0;
                        }
                    }
                    // Row 3 picks up whatever the 8Perc loss still holds after row 1.
                    if (SetOff_63_69 > 0.0)
                    {
                        if (SetOff_63_69 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_69 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = SetOff_63_69;
                            lofstSTCG_8Perc -= SetOff_63_69;
                            SetOff_63_69 = 0.0;
                        }
                    }
                    // Row 4 is reached third, with its amount taken from column 10 of row 4.
                    if (SetOff_63_97 > 0.0)
                    {
                        if (SetOff_63_97 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_97 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = SetOff_63_97;
                            lofstSTCG_8Perc -= SetOff_63_97;
                            SetOff_63_97 = 0.0;
                        }
                    }
                    // Row 6 comes before row 5 in this block.
                    if (SetOff_63_96 > 0.0)
                    {
                        if (SetOff_63_96 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_96 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = SetOff_63_96;
                            lofstSTCG_8Perc -= SetOff_63_96;
                            SetOff_63_96 = 0.0;
                        }
                    }
                    // Row 5 is taken after row 6.
                    if (SetOff_63_77 > 0.0)
                    {
                        if (SetOff_63_77 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_77 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = SetOff_63_77;
                            lofstSTCG_8Perc -= SetOff_63_77;
                            SetOff_63_77 = 0.0;
                        }
                    }
                    // Row 7 is the last row the 8Perc loss can draw on.
                    if (SetOff_63_105 > 0.0)
                    {
                        if (SetOff_63_105 >= lofstSTCG_8Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lofstSTCG_8Perc;
                            SetOff_63_105 -= lofstSTCG_8Perc;
                            lofstSTCG_8Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = SetOff_63_105;
                            lofstSTCG_8Perc -= SetOff_63_105;
                            SetOff_63_105 = 0.0;
                        }
                    }
                      
                }

                // Uses up the 15Perc loss against rows 2, 3, 4, 6, 5 and 7, writing into column 3.
                // It sees the row amounts as the 8Perc block left them, so rows 3 to 7 may already
                // be partly or fully used.
                if (lofstSTCG_15Perc > 0.0)
                {
                    // Row 2 is not touched by the 8Perc block, so it starts here with its full
                    // column 10 value.
                    if (SetOff_63_68 > 0.0)
                    {
                        if (SetOff_63_68 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_68 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = SetOff_63_68;
                            lofstSTCG_15Perc -= SetOff_63_68;
                            SetOff_63_68 = 0.0;
                        }
                    }
                    if (SetOff_63_69 > 0.0)
                    {
                        if (SetOff_63_69 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_69 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = SetOff_63_69;
                            lofstSTCG_15Perc -= SetOff_63_69;
                            SetOff_63_69 = 0.0;
                        }
                    }
                    if (SetOff_63_97 > 0.0)
                    {
                        if (SetOff_63_97 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_97 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = SetOff_63_97;
                            lofstSTCG_15Perc -= SetOff_63_97;
                            SetOff_63_97 = 0.0;
                        }
                    }
                    // From this step on, the loss must also still be positive. Once it is used up,
                    // later rows get no write and keep their cell blank from the reset.
                    if (lofstSTCG_15Perc > 0.0 && SetOff_63_96 > 0.0)
                    {
                        if (SetOff_63_96 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_96 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = SetOff_63_96;
                            lofstSTCG_15Perc -= SetOff_63_96;
                            SetOff_63_96 = 0.0;
                        }
                    }
                    if (lofstSTCG_15Perc > 0.0 && SetOff_63_77 > 0.0)
                    {
                        if (SetOff_63_77 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_77 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = SetOff_63_77;
                            lofstSTCG_15Perc -= SetOff_63_77;
                            SetOff_63_77 = 0.0;
                        }
                    }
                    if (lofstSTCG_15Perc > 0.0 && SetOff_63_105 > 0.0)
                    {
                        if (SetOff_63_105 >= lofstSTCG_15Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lofstSTCG_15Perc;
                            SetOff_63_105 -= lofstSTCG_15Perc;
                            lofstSTCG_15Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = SetOff_63_105;
                            lofstSTCG_15Perc -= SetOff_63_105;
                            SetOff_63_105 = 0;
                        }
                    }
                }
                 
                // Uses up the 18Perc loss in the order rows 6, 1, 5, 4, 7, writing into column 5.
                // Row 6 comes first here, unlike the two blocks above.
                if (lofstSTCG_18Perc > 0.0)
                {
                    // The repeated loss check is already known true on this first step; it makes
                    // the step match the guarded ones below.
                    if (lofstSTCG_18Perc > 0.0 && SetOff_63_96 > 0.0)
                    {
                        if (SetOff_63_96 >= lofstSTCG_18Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lofstSTCG_18Perc;
                            SetOff_63_96 -= lofstSTCG_18Perc;
                            lofstSTCG_18Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = SetOff_63_96;
                            lofstSTCG_18Perc -= SetOff_63_96;
                            SetOff_63_96 = 0.0;
                        }
                    }
                    // This step has no check on the loss. If rows 6 used the loss up, row 1 still
                    // gets 0 written into column 5 when it has a positive amount.
                    if (SetOff_63_67 > 0.0)
                    {
                        if (SetOff_63_67 >= lofstSTCG_18Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lofstSTCG_18Perc;
                            SetOff_63_67 -= lofstSTCG_18Perc;
                            lofstSTCG_18Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = SetOff_63_67;
                            lofstSTCG_18Perc -= SetOff_63_67;
                            SetOff_63_67 = 0.0;
                        }
                    }
                    if (lofstSTCG_18Perc > 0.0 && SetOff_63_77 > 0.0)
                    {
                        if (SetOff_63_77 >= lofstSTCG_18Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lofstSTCG_18Perc;
                            SetOff_63_77 -= lofstSTCG_18Perc;
                            lofstSTCG_18Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = SetOff_63_77;
                            lofstSTCG_18Perc -= SetOff_63_77;
                            SetOff_63_77 = 0;
                        }
                    }
                    if (lofstSTCG_18Perc > 0.0 && SetOff_63_97 > 0.0)
                    {
                        if (SetOff_63_97 >= lofstSTCG_18Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lofstSTCG_18Perc;
                            SetOff_63_97 -= lofstSTCG_18Perc;
                            lofstSTCG_18Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = SetOff_63_97;
                            lofstSTCG_18Perc -= SetOff_63_97;
                            SetOff_63_97 = 0.0;
                        }
                    }
                    if (lofstSTCG_18Perc > 0.0 && SetOff_63_105 > 0.0)
                    {
                        if (SetOff_63_105 >= lofstSTCG_18Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lofstSTCG_18Perc;
                            SetOff_63_105 -= lofstSTCG_18Perc;
                            lofstSTCG_18Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = SetOff_63_105;
                            lofstSTCG_18Perc -= SetOff_63_105;
                            SetOff_63_105 = 0.0;
                        }
                    } 
                }

                // Uses up the 20Perc loss against rows 6 and then 7 only, writing into column 7.
                if (lofstLTCG_20Perc > 0.0)
                {
                    if (SetOff_63_96 > 0.0)
                    {
                        if (SetOff_63_96 >= lofstLTCG_20Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lofstLTCG_20Perc;
                            SetOff_63_96 -= lofstLTCG_20Perc;
                            lofstLTCG_20Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = SetOff_63_96;
                            lofstLTCG_20Perc -= SetOff_63_96;
                            SetOff_63_96 = 0.0;
                        }
                    }
                    else
                    {
                        // When the row has nothing left, the cell is set to 0 rather than left
                        // blank, so it reads 0 even if earlier blocks used the row up.
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
                    }
                    if (SetOff_63_105 > 0.0)
                    {
                        if (SetOff_63_105 >= lofstLTCG_20Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lofstLTCG_20Perc;
                            SetOff_63_105 -= lofstLTCG_20Perc;
                            lofstLTCG_20Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = SetOff_63_105;
                            lofstLTCG_20Perc -= SetOff_63_105;
                            SetOff_63_105 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
                    }  
                }

                // Uses up the 12_5Perc loss against rows 5 and then 7, writing into column 8. A
                // row with nothing left gets an explicit 0.
                if (lofstLTCG_12_5Perc > 0.0)
                {
                     
                    if (SetOff_63_77 > 0.0)
                    {
                        if (SetOff_63_77 >= lofstLTCG_12_5Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lofstLTCG_12_5Perc;
                            SetOff_63_77 -= lofstLTCG_12_5Perc;
                            lofstLTCG_12_5Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = SetOff_63_77;
                            lofstLTCG_12_5Perc -= SetOff_63_77;
                            SetOff_63_77 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
                    }
                    if (SetOff_63_105 > 0.0)
                    {
                        if (SetOff_63_105 >= lofstLTCG_12_5Perc)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lofstLTCG_12_5Perc;
                            SetOff_63_105 -= lofstLTCG_12_5Perc;
                            lofstLTCG_12_5Perc = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = SetOff_63_105;
                            lofstLTCG_12_5Perc -= SetOff_63_105;
                            SetOff_63_105 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                }

                // Uses up the real-estate loss against rows 5 and then 6, writing into column 9.
                // Column 9 is not in the reset loop above, so these cells keep earlier values
                // whenever this block does not run.
                if (lofstLTCGOfRealEstate > 0.0)
                {
                    if (SetOff_63_77 > 0.0)
                    {
                        if (SetOff_63_77 >= lofstLTCGOfRealEstate)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = lofstLTCGOfRealEstate;
                            SetOff_63_77 -= lofstLTCGOfRealEstate;
                            lofstLTCGOfRealEstate = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = SetOff_63_77;
                            lofstLTCGOfRealEstate -= SetOff_63_77;
                            SetOff_63_77 = 0.0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
                    }
                    if (SetOff_63_96 > 0.0)
                    {
                        if (SetOff_63_96 >= lofstLTCGOfRealEstate)
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lofstLTCGOfRealEstate;
                            SetOff_63_96 -= lofstLTCGOfRealEstate;
                            lofstLTCGOfRealEstate = 0.0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = SetOff_63_96;
                            lofstLTCGOfRealEstate -= SetOff_63_96;
                            SetOff_63_96 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    } 
                }

                // Runs last, so the 10Perc loss only gets what every block above left. Its order
                // is rows 2, 1, 3, 6, 5, 7, writing into column 6, which the reset loop also
                // leaves out.
                if (lofstLTCG_10Perc > 0.0)
                {

                    // Steps here have no positivity check on the row. A row at 0 falls into the
                    // else branch, which writes 0 into column 6 and leaves the loss as it was.
                    if (SetOff_63_68 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_68 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = SetOff_63_68;
                        lofstLTCG_10Perc -= SetOff_63_68;
                        SetOff_63_68 = 0.0;
                    }
                    // Row 1 is reached after row 2; if the loss is already 0, the first branch
                    // writes 0 and keeps the row's amount.
                    if (SetOff_63_67 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_67 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = SetOff_63_67;
                        lofstLTCG_10Perc -= SetOff_63_67;
                        SetOff_63_67 = 0.0;
                    }
                    if (SetOff_63_69 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_69 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = SetOff_63_69;
                        lofstLTCG_10Perc -= SetOff_63_69;
                        SetOff_63_69 = 0.0;
                    }

                    // Row 6 is taken before row 5, as in the 8Perc block.
                    if (SetOff_63_96 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_96 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = SetOff_63_96;
                        lofstLTCG_10Perc -= SetOff_63_96;
                        SetOff_63_96 = 0.0;
                    }

                    if (SetOff_63_77 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_77 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = SetOff_63_77;
                        lofstLTCG_10Perc -= SetOff_63_77;
                        SetOff_63_77 = 0.0;
                    }

                    // Any loss still left after row 7 is dropped when the method ends, as are the
                    // row amounts left in the locals.
                    if (SetOff_63_105 >= lofstLTCG_10Perc)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lofstLTCG_10Perc;
                        SetOff_63_105 -= lofstLTCG_10Perc;
                        lofstLTCG_10Perc = 0.0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = SetOff_63_105;
                        lofstLTCG_10Perc -= SetOff_63_105;
                        SetOff_63_105 = 0.0;
                    }


                }
               
            }
            // Copies the original column 10 inputs, re-read from the grid, not the reduced locals,
            // into column 1 of sprCurrYearSetoff. Grid rows 1 to 7 map to rows 4 to 10 there.
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            // Each paired text box shows the same column 10 value as text; Conversion.Val turns a
            // blank cell into 0.
            txtSTCG15Per.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            txtSTCGDTAARate.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            txtLTCGDTAARate.Text = Conversions.ToString( Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }
        /// <summary>
        /// Adds a row when the user moves forward past the end of the grid, so entry can go on
        /// without a fixed row count.
        /// </summary>
        private void sprDeduct9_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // RowCount is an int; in the checked context an overflow throws instead of
                // wrapping around.
                checked { ++sprDeduct9_Sheet1.RowCount; }
            }
        }
        /// <summary>
        /// Tab index 32 runs the validation check instead of resizing. Every other tab passes its
        /// index to SetSpreadWidth.
        /// </summary>
        private void TabControl1_Click(object sender, EventArgs e)
        {
            // The number 32 is a fixed position, so adding or moving tab pages changes which page
            // starts validation.
            if (TabControl1.SelectedIndex == 32)
            {
                CheckXMLFileForValidation(0);
            }
            else
            {
                // The checked cast to short throws if the index exceeds short's range. A
                // SelectedIndex of -1 passes through unchanged.
                SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
            }
        }
        /// <summary>
        /// Owner-draws each tab header: the selected tab in bold navy inside its bounds, the others
        /// in plain black text.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            Graphics g; var tmpLeft = 0; var tmpTop = 0;
            var self = (TabControl)sender;
            g = e.Graphics;
            var title = self.TabPages[e.Index].Text;
            var sz = g.MeasureString(title, self.Font);
            checked
            {
                // The 6-pixel left padding applies only to unselected tabs; the selected tab is
                // drawn at its bounds with near alignment.
                tmpLeft = e.Bounds.Left + 6;
                // Centres the text vertically by hand. Example: top 10, height 20, text height 13
                // gives 10 + 3.5 = 13.5, which Math.Round turns into 14 because it rounds halves
                // to even.
                tmpTop = (Convert.ToInt32(Math.Round(e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2f)));
                // The selected branch reads text and font from TabControl1, not from sender, and
                // returns early after drawing.
                if (self.SelectedIndex == e.Index)
                {
                    var sf = new StringFormat();
                    sf.Alignment = StringAlignment.Near;
                    sf.LineAlignment = StringAlignment.Center;
                    var Font = new Font(TabControl1.Font, FontStyle.Bold);
                    e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, Font, Brushes.Navy, e.Bounds, new StringFormat(sf));
                    return;
                }
                // Unselected tabs use the form's Font, not the tab control's font used for
                // measuring.
                g.DrawString(title, this.Font, Brushes.Black, tmpLeft, tmpTop);
            }
        }
        /// <summary>
        /// Loads the return data that matches the chosen return type. Each type has its own saved
        /// file, told apart by a suffix.
        /// </summary>
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The original path has no suffix; the revised, intimation and defective paths add R,
            // T and D to the same base.
            streReturnFile = TPITRMod1.DBPath + "\\ITR" + "\\ITR-5" + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR" + "\\ITR-5" + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR" + "\\ITR-5" + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR" + "\\ITR-5" + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";

            // Does nothing while blnLoadFormITR is true, so setting the combo during form load
            // does not trigger imports or prompts.
            if ((blnLoadFormITR == false))
            {
                // The comparison is binary and case-sensitive, so the combo text must match
                // "Revised" exactly.
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so any other
                    // result means the saved file exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        // FillITRDetails runs before ImportFromJson, so the JSON values are
                        // applied last.
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        // Without a saved file, the user chooses whether to clear the form and
                        // refill it from the computation. Answering No keeps the data already on
                        // screen.
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }

                    // The return code and acknowledgement fields are set whether the data came
                    // from the file or the prompt.
                    cboReturnCode.Text = "17-Revised Return-139(5)";

                    // strAckNo and strAckDate are copied as they stand into the receipt number and
                    // return date fields.
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Shows the rectification notice before any data is loaded, then puts focus on
                    // the name field.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtOrgName.Focus();
                    // The rectification type reads the file with the T suffix.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                        // Returns early after loading the saved file, so the receipt number and
                        // date below are set only when no saved file is found.
                        return;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }

                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }

                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    // The defective type reads the file with the D suffix and then sets its own
                    // return code.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                        {
                            ClearForm();
                            PicFillFrmComputation_Click(null, null);
                        }
                        else
                        {
                            lblFillFrom.Text = "Fill from Original Data";
                            lblFillFrom.ForeColor = Color.Blue;
                        }
                    }
                    // Set after loading, so it overrides any return code the JSON import placed in
                    // the combo.
                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";

                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else
                {
                    // Any text not matched above, including an empty one, loads the original file
                    // with no suffix. This branch does not call FillITRDetails and shows no
                    // prompt.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                    {                    
                        ImportFromJson(streReturnFile);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else
                    {
                        // No file is found, so only the label changes and the form contents stay
                        // as they are.
                        lblFillFrom.Text = "Fill from Computation";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                }
            }
        }

        /// <summary>
        /// Records this grid as the active spread in the shared module, so code there acts on the
        /// grid last clicked.
        /// </summary>
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        /// <summary>
        /// Rebuilds the total from scratch on every change. It resets to 0 and adds column 10 of
        /// rows 0 to NonEmptyRowCount - 1.
        /// </summary>
        private void sprMemberInfo_Change(object sender, ChangeEventArgs e)
        {
            txtTotalRenumeration.Text = Conversions.ToString(0);
            int rw;

            // With no non-empty rows the bound is -1 and the loop does not run, which leaves the
            // total at 0.
            var loopTo = checked(sprMemberInfo_Sheet1.NonEmptyRowCount - 1);
            // The running sum is stored as text and re-read each pass; blank or non-numeric cells
            // count as 0.
            for (rw = 0; rw <= loopTo; rw++)
                txtTotalRenumeration.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration.Text) + Conversion.Val(sprMemberInfo_Sheet1.Cells[rw, 10].Value));
        }

        /// <summary>
        /// When the chosen combo text contains "|", splits it and moves the parts into two cells.
        /// Example: "A | B | C" puts "C" in column 0 and "B" in column 1.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string BusCode;

            BusCode = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            // The split needs at least three parts; text with only one "|" fails when index 2 is
            // read.
            if (BusCode.Contains("|"))
            {
                // Column 0 is overwritten from its own text, so the second read on the next line
                // uses BusCode, which still holds the full string.
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(BusCode, "|", -1, CompareMethod.Binary)[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(BusCode, "|", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Records the business activity grid as the shared active spread.
        /// </summary>
        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        /// <summary>
        /// Adds a goods-traded row when the user moves forward past the last cell.
        /// </summary>
        private void sprGoodsTraded_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { ++sprGoodsTraded_Sheet1.RowCount; }
            }
        }

        /// <summary>
        /// Records the goods-traded grid as the shared active spread.
        /// </summary>
        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }

        /// <summary>
        /// Adds a raw-material row when the user moves forward past the last cell.
        /// </summary>
        private void sprRawmaterial_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { ++sprRawmaterial_Sheet1.RowCount; }
            }
        }

        /// <summary>
        /// Records the raw-material grid as the shared active spread.
        /// </summary>
        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        /// <summary>
        /// Adds a finished-product row when the user moves forward past the last cell.
        /// </summary>
        private void sprFinishedProduct_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                checked { ++sprFinishedProduct_Sheet1.RowCount; }
            }
        }

        /// <summary>
        /// Records the finished-product grid as the shared active spread.
        /// </summary>
        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        /// <summary>
        /// Keeps the overall total and the capital-gains total up to date when the house property
        /// income changes.
        /// </summary>
        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            // The overall total adds four incomes, treating blank or non-numeric text as 0. It
            // reads txtTotalCGTI before the next line refreshes it.
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text)+ Conversion.Val(txtTotalOtherSourceIncome.Text));
            // The capital-gains total is the VDA gain plus the other capital-gains income.
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtVDACG.Text) + Conversion.Val(txtCGIncome.Text));
        }
    }
}
