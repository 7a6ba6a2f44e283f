/*
 * Sets off capital losses against capital gains on the spreadsheet control
 * sprCGSetOffLOsses_Sheet1, then copies the gain amounts to a second sheet and to text boxes. Row
 * 0, columns 3 to 11, holds the loss amounts, one per column. Rows 1 to 9 of column 12 hold the
 * gain amounts, one per row. CGSetOff keeps the gains in local variables and walks the loss
 * columns in a fixed order. Each loss column takes what it can from the gains in its own order and
 * writes the amount taken into the cell where that gain row meets that loss column. Gains used up
 * by an earlier column are no longer there for the ones after it, so changing the column order or
 * the order of gains inside a column changes every later cell.
 */
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        #region "New Function added for FY 2023-24"

        /// <summary>
        /// Reads the losses and gains fresh from the sheet on each call and rewrites the set-off
        /// cells, so it can be run again after the user edits row 0 or column 12. Any loss left
        /// after a column's last gain is not written anywhere by this method. The reduced gain
        /// locals are discarded when it returns.
        /// </summary>
        private void CGSetOff()
        {
            // One local per gain row of column 12. In order they map to rows 1 to 9: 15, 20, 30,
            // AppRate, STCGDTAARate, then LTCG 10, 125, 20 and LTCGDTAARate.
            double dSTCG15, dSTCG20, dSTCG30, dSTCGAppRate, dSTCGDTAARate, dLTCG10, dLTCG125, dLTCG20, dLTCGDTAARate;
            // dLossColN holds the loss read from row 0 of column N. N runs from 3 to 11.
            double dLossCol3, dLossCol4, dLossCol5, dLossCol6, dLossCol7, dLossCol8, dLossCol9, dLossCol10, dLossCol11;

            // Conversion.Val returns 0 for an empty cell or non-numeric text and reads only the
            // leading number of mixed text. A blank loss therefore skips that column's block
            // entirely.
            dLossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            dLossCol4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            dLossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            dLossCol6 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            dLossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            dLossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            dLossCol9 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            dLossCol10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            dLossCol11 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            // Blanks the result cells of gain rows 1 to 9 in loss columns 3, 4, 5 and 7 to 11, so
            // results from an earlier run do not linger where this run writes nothing. Column 6 is
            // not in this list, so its cells keep earlier values unless a block below overwrites
            // them.
            for (int i1 = 1; i1 <= 9; i1++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i1, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i1, 11].Text = "";
            }
            dSTCG15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            dSTCG20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            dSTCG30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            dSTCGAppRate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            dSTCGDTAARate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            dLTCG10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            dLTCG125 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            dLTCG20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            dLTCGDTAARate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            // Looks up the STCGApp option in TPITRMod1.dtOption and uses the KeyValue of the first
            // matching row. When no row matches, it falls back to "False". The value must be text
            // that Conversions.ToBoolean accepts, such as "True", "False" or a number. The flag
            // decides whether AppRate is drawn early or late in loss columns 5, 4 and 3.
            bool bSTCGApp = Conversions.ToBoolean(TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0 ? TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString() : "False");

            #region Loss column 5
            // Column 5 runs first, so it gets first claim on every gain it draws from. A zero or
            // negative loss skips the block. Its draw order is AppRate (only when the flag is
            // set), STCG20, LTCG20, STCG15, LTCG125, LTCG10, AppRate (only when the flag is
            // clear), STCGDTAARate and LTCGDTAARate. STCG30 is not drawn here.
            if (dLossCol5 > 0)
            {
                // Exactly one of this block and the matching !bSTCGApp block further down can run,
                // so AppRate is drawn at most once per column, either first or near the end. In
                // this column the amount taken from AppRate is written to row 3 of column 5.
                if (bSTCGApp && dSTCGAppRate > 0)
                {
                    // Each pair of branches takes the smaller of gain and loss, records it, and
                    // subtracts it from both. Example: with loss 1000 and AppRate 300, cell [3,5]
                    // gets 300, AppRate becomes 0 and the loss becomes 700. Then STCG20 500 gives
                    // 500 in [2,5] and leaves a loss of 200. Then LTCG20 400 gives 200 in [8,5]
                    // and leaves 200 of LTCG20 for later columns.
                    if (dSTCGAppRate >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dLossCol5; dSTCGAppRate -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dSTCGAppRate; dLossCol5 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // This block checks only that the gain is positive, not that loss remains. Once
                // the loss reaches 0, any later block here whose gain is still positive writes 0
                // to its cell and leaves the gain unchanged.
                if (dSTCG20 > 0)
                {
                    if (dSTCG20 >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dLossCol5; dSTCG20 -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = dSTCG20; dLossCol5 -= dSTCG20; dSTCG20 = 0;
                    }
                }
                if (dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dLossCol5; dLTCG20 -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = dLTCG20; dLossCol5 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                if (dSTCG15 > 0)
                {
                    if (dSTCG15 >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dLossCol5; dSTCG15 -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = dSTCG15; dLossCol5 -= dSTCG15; dSTCG15 = 0;
                    }
                }
                if (dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dLossCol5; dLTCG125 -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = dLTCG125; dLossCol5 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                if (dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dLossCol5; dLTCG10 -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = dLTCG10; dLossCol5 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                // Runs the AppRate draw late in the order when the option is off. As above, it
                // writes into row 3 of column 5.
                if (!bSTCGApp && dSTCGAppRate > 0)
                {
                    if (dSTCGAppRate >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dLossCol5; dSTCGAppRate -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = dSTCGAppRate; dLossCol5 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // In column 5 the STCGDTAARate amount lands in row 4, and the LTCGDTAARate amount
                // lands in row 9 below.
                if (dSTCGDTAARate > 0)
                {
                    if (dSTCGDTAARate >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dLossCol5; dSTCGDTAARate -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = dSTCGDTAARate; dLossCol5 -= dSTCGDTAARate; dSTCGDTAARate = 0;
                    }
                }
                if (dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol5)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dLossCol5; dLTCGDTAARate -= dLossCol5; dLossCol5 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = dLTCGDTAARate; dLossCol5 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
            }
            #endregion
            #region Loss column 4
            // Column 4 runs second and works on whatever gains column 5 left. Its order is STCG30,
            // AppRate (if the flag is set), LTCG20, STCG15, LTCG125, LTCG10, AppRate (if the flag
            // is clear), STCGDTAARate and LTCGDTAARate. STCG20 is not drawn here.
            if (dLossCol4 > 0)
            {
                // Example: with loss 600 and STCG30 1000, cell [3,4] gets 600 and STCG30 drops to
                // 400. That 400 is what column 3 and later columns can still draw on.
                if (dSTCG30 > 0)
                {
                    if (dSTCG30 >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dLossCol4; dSTCG30 -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = dSTCG30; dLossCol4 -= dSTCG30; dSTCG30 = 0;
                    }
                }
                // Writes to row 4 of column 4. This is the same cell the late AppRate block uses,
                // so whichever of the two runs fills it.
                if (bSTCGApp && dSTCGAppRate > 0)
                {
                    if (dSTCGAppRate >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dLossCol4; dSTCGAppRate -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dSTCGAppRate; dLossCol4 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // Blocks guarded with "dLossCol4 > 0" do nothing once the loss is used up. The
                // unguarded blocks, such as the STCG15, AppRate and STCGDTAARate ones, still write
                // 0 into their cell when their gain is positive.
                if (dLossCol4 > 0 && dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dLossCol4; dLTCG20 -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = dLTCG20; dLossCol4 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                // No remaining-loss guard here. If the loss is already 0 and STCG15 is positive,
                // [1,4] is set to 0 and STCG15 stays as it was.
                if (dSTCG15 > 0)
                {
                    if (dSTCG15 >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dLossCol4; dSTCG15 -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = dSTCG15; dLossCol4 -= dSTCG15; dSTCG15 = 0;
                    }
                }
                if (dLossCol4 > 0 && dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dLossCol4; dLTCG125 -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = dLTCG125; dLossCol4 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                if (dLossCol4 > 0 && dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dLossCol4; dLTCG10 -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = dLTCG10; dLossCol4 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                // The late AppRate draw, used when the option is off. It writes to the same cell
                // [4,4] as the early draw.
                if (!bSTCGApp && dSTCGAppRate > 0)
                {
                    if (dSTCGAppRate >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dLossCol4; dSTCGAppRate -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = dSTCGAppRate; dLossCol4 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // Writes to row 5. Example: with 150 of loss left and STCGDTAARate 100, [5,4] gets
                // 100 and the 50 left over goes on to LTCGDTAARate.
                if (dSTCGDTAARate > 0)
                {
                    if (dSTCGDTAARate >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dLossCol4; dSTCGDTAARate -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = dSTCGDTAARate; dLossCol4 -= dSTCGDTAARate; dSTCGDTAARate = 0;
                    }
                }
                if (dLossCol4 > 0 && dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol4)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dLossCol4; dLTCGDTAARate -= dLossCol4; dLossCol4 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = dLTCGDTAARate; dLossCol4 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
            }
            #endregion
            #region Loss column 3
            // Column 3 runs third on the gains that columns 5 and 4 left. Its order is STCG30,
            // AppRate (if the flag is set), STCG20, LTCG20, LTCG125, LTCG10, AppRate (if the flag
            // is clear), STCGDTAARate and LTCGDTAARate. STCG15 is not drawn here.
            if (dLossCol3 > 0)
            {
                if (dSTCG30 > 0)
                {
                    if (dSTCG30 >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dLossCol3; dSTCG30 -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = dSTCG30; dLossCol3 -= dSTCG30; dSTCG30 = 0;
                    }
                }
                // Early AppRate draw. The amount goes to row 4 of column 3.
                if (bSTCGApp && dSTCGAppRate > 0)
                {
                    if (dSTCGAppRate >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dLossCol3; dSTCGAppRate -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dSTCGAppRate; dLossCol3 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // Without a remaining-loss guard, this block writes 0 into [2,3] when earlier
                // draws already covered the loss and STCG20 is still positive.
                if (dSTCG20 > 0)
                {
                    if (dSTCG20 >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dLossCol3; dSTCG20 -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = dSTCG20; dLossCol3 -= dSTCG20; dSTCG20 = 0;
                    }
                }
                // From here the long-term draws carry the "dLossCol3 > 0" guard, so they leave
                // their cells untouched once the loss is gone.
                if (dLossCol3 > 0 && dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dLossCol3; dLTCG20 -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = dLTCG20; dLossCol3 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                if (dLossCol3 > 0 && dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dLossCol3; dLTCG125 -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = dLTCG125; dLossCol3 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                if (dLossCol3 > 0 && dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dLossCol3; dLTCG10 -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = dLTCG10; dLossCol3 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                // Late AppRate draw, used when the option is off. It writes to the same [4,3] cell
                // as the early draw.
                if (!bSTCGApp && dSTCGAppRate > 0)
                {
                    if (dSTCGAppRate >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dLossCol3; dSTCGAppRate -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = dSTCGAppRate; dLossCol3 -= dSTCGAppRate; dSTCGAppRate = 0;
                    }
                }
                // Unguarded, so a positive STCGDTAARate with no loss left gives [5,3] = 0.
                if (dSTCGDTAARate > 0)
                {
                    if (dSTCGDTAARate >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dLossCol3; dSTCGDTAARate -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = dSTCGDTAARate; dLossCol3 -= dSTCGDTAARate; dSTCGDTAARate = 0;
                    }
                }
                if (dLossCol3 > 0 && dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol3)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dLossCol3; dLTCGDTAARate -= dLossCol3; dLossCol3 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = dLTCGDTAARate; dLossCol3 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
            }
            #endregion
            #region Loss column 6
            // Column 6 is reached only after columns 5, 4 and 3 have used their share. Its order
            // is STCG30, LTCG20, STCG20, STCG15, LTCG125, LTCG10, STCGDTAARate and LTCGDTAARate.
            // AppRate is never drawn here. Every block checks that loss remains, so no zero cells
            // are written. Cells this block does not reach keep whatever the sheet held before.
            if (dLossCol6 > 0)
            {
                // Example: with loss 800, STCG30 0 and LTCG20 500, [8,6] gets 500 and the loss
                // becomes 300. Then STCG20 200 gives [2,6] = 200, and the remaining 100 goes to
                // STCG15.
                if (dLossCol6 > 0 && dSTCG30 > 0)
                {
                    if (dSTCG30 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dLossCol6; dSTCG30 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = dSTCG30; dLossCol6 -= dSTCG30; dSTCG30 = 0;
                    }
                }
                if (dLossCol6 > 0 && dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dLossCol6; dLTCG20 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = dLTCG20; dLossCol6 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                if (dLossCol6 > 0 && dSTCG20 > 0)
                {
                    if (dSTCG20 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dLossCol6; dSTCG20 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = dSTCG20; dLossCol6 -= dSTCG20; dSTCG20 = 0;
                    }
                }
                if (dLossCol6 > 0 && dSTCG15 > 0)
                {
                    if (dSTCG15 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dLossCol6; dSTCG15 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = dSTCG15; dLossCol6 -= dSTCG15; dSTCG15 = 0;
                    }
                }
                if (dLossCol6 > 0 && dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dLossCol6; dLTCG125 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = dLTCG125; dLossCol6 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                if (dLossCol6 > 0 && dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dLossCol6; dLTCG10 -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = dLTCG10; dLossCol6 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                if (dLossCol6 > 0 && dSTCGDTAARate > 0)
                {
                    if (dSTCGDTAARate >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dLossCol6; dSTCGDTAARate -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = dSTCGDTAARate; dLossCol6 -= dSTCGDTAARate; dSTCGDTAARate = 0;
                    }
                }
                if (dLossCol6 > 0 && dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol6)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dLossCol6; dLTCGDTAARate -= dLossCol6; dLossCol6 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = dLTCGDTAARate; dLossCol6 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
            }
            #endregion
            #region Loss column 8
            // Column 8 draws only from the long-term rows 8, 7 and 9 (LTCG20, LTCG125,
            // LTCGDTAARate), in that order. Unlike the earlier columns, each gain that is already
            // used up gets an explicit 0 in its cell rather than being left blank.
            if (dLossCol8 > 0)
            {
                // Example: with loss 500 and LTCG20 0, [8,8] is set to 0. LTCG125 300 then gives
                // [7,8] = 300 and leaves 200. LTCGDTAARate 100 gives [9,8] = 100, and the final
                // 100 of loss is not set off.
                if (dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dLossCol8; dLTCG20 -= dLossCol8; dLossCol8 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = dLTCG20; dLossCol8 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                else
                {
                    // Writes 0 when LTCG20 is exhausted or non-positive. The loss passes on to the
                    // next gain unchanged.
                    sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                }
                // Checks the gain only, so after the loss is fully used a positive LTCG125 still
                // gets 0 written in [7,8].
                if (dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dLossCol8; dLTCG125 -= dLossCol8; dLossCol8 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = dLTCG125; dLossCol8 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                }
                if (dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol8)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dLossCol8; dLTCGDTAARate -= dLossCol8; dLossCol8 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = dLTCGDTAARate; dLossCol8 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                }
            }
            #endregion
            #region Loss column 10
            // Column 10 draws from LTCG125, LTCG10 and LTCGDTAARate, in that order, with the same
            // explicit 0 for exhausted gains. It runs before column 9, so it has first claim on
            // LTCG10.
            if (dLossCol10 > 0)
            {
                // Example: with loss 400, LTCG125 250 and LTCG10 1000, [7,10] gets 250 and [6,10]
                // gets 150. LTCG10 is left at 850 for column 9, and [9,10] gets 0 once the loss is
                // used up.
                if (dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol10)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dLossCol10; dLTCG125 -= dLossCol10; dLossCol10 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = dLTCG125; dLossCol10 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                }
                if (dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol10)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dLossCol10; dLTCG10 -= dLossCol10; dLossCol10 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = dLTCG10; dLossCol10 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                }
                if (dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol10)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dLossCol10; dLTCGDTAARate -= dLossCol10; dLossCol10 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = dLTCGDTAARate; dLossCol10 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                }
            }
            #endregion
            #region Loss column 9
            // Column 9 draws from LTCG20, LTCG10 and LTCGDTAARate, after columns 8 and 10 have
            // taken their part of these gains.
            if (dLossCol9 > 0)
            {
                // A zero here means either there was no LTCG20 to begin with, or earlier columns
                // used it up.
                if (dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol9)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dLossCol9; dLTCG20 -= dLossCol9; dLossCol9 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = dLTCG20; dLossCol9 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                }
                if (dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol9)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dLossCol9; dLTCG10 -= dLossCol9; dLossCol9 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = dLTCG10; dLossCol9 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                }
                // LTCGDTAARate is the last gain in this column. Loss still left after it is not
                // recorded.
                if (dLTCGDTAARate > 0)
                {
                    if (dLTCGDTAARate >= dLossCol9)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dLossCol9; dLTCGDTAARate -= dLossCol9; dLossCol9 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = dLTCGDTAARate; dLossCol9 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                }
            }
            #endregion
            #region Loss column 11
            // Column 11 draws from LTCG20, LTCG125 and LTCG10 only. LTCGDTAARate is not used, and
            // exhausted gains get an explicit 0.
            if (dLossCol11 > 0)
            {
                if (dLTCG20 > 0)
                {
                    if (dLTCG20 >= dLossCol11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dLossCol11; dLTCG20 -= dLossCol11; dLossCol11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = dLTCG20; dLossCol11 -= dLTCG20; dLTCG20 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                }
                // Example: with loss 300, LTCG20 0 and LTCG125 100, [8,11] = 0 and [7,11] = 100.
                // LTCG10 then covers the remaining 200 if it has that much.
                if (dLTCG125 > 0)
                {
                    if (dLTCG125 >= dLossCol11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dLossCol11; dLTCG125 -= dLossCol11; dLossCol11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = dLTCG125; dLossCol11 -= dLTCG125; dLTCG125 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                }
                if (dLTCG10 > 0)
                {
                    if (dLTCG10 >= dLossCol11)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dLossCol11; dLTCG10 -= dLossCol11; dLossCol11 = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = dLTCG10; dLossCol11 -= dLTCG10; dLTCG10 = 0;
                    }
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                }
            }
            #endregion
            #region Loss column 7
            // Column 7 runs last, on whatever every other column left. Its order is STCG30,
            // STCG20, LTCG20, STCG15, LTCG125, LTCG10, AppRate and LTCGDTAARate. STCGDTAARate is
            // not drawn. These blocks have no positive-gain or remaining-loss checks, so every
            // listed row gets a value, 0 where a gain is used up or the loss is already covered.
            if (dLossCol7 > 0)
            {
                // Example: with loss 250, STCG30 100 and STCG20 500, [3,7] = 100 and the loss
                // becomes 150. Then [2,7] = 150 and STCG20 drops to 350. Every row after that gets
                // 0.
                if (dSTCG30 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dLossCol7; dSTCG30 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = dSTCG30; dLossCol7 -= dSTCG30; dSTCG30 = 0;
                }
                if (dSTCG20 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dLossCol7; dSTCG20 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = dSTCG20; dLossCol7 -= dSTCG20; dSTCG20 = 0;
                }
                if (dLTCG20 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dLossCol7; dLTCG20 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = dLTCG20; dLossCol7 -= dLTCG20; dLTCG20 = 0;
                }
                if (dSTCG15 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dLossCol7; dSTCG15 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = dSTCG15; dLossCol7 -= dSTCG15; dSTCG15 = 0;
                }
                if (dLTCG125 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dLossCol7; dLTCG125 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = dLTCG125; dLossCol7 -= dLTCG125; dLTCG125 = 0;
                }
                if (dLTCG10 >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dLossCol7; dLTCG10 -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = dLTCG10; dLossCol7 -= dLTCG10; dLTCG10 = 0;
                }
                // AppRate is drawn here whatever the STCGApp option says. The amount goes to row
                // 4.
                if (dSTCGAppRate >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dLossCol7; dSTCGAppRate -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = dSTCGAppRate; dLossCol7 -= dSTCGAppRate; dSTCGAppRate = 0;
                }
                // LTCGDTAARate is the final source. The amount goes to row 9 of column 7.
                if (dLTCGDTAARate >= dLossCol7)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dLossCol7; dLTCGDTAARate -= dLossCol7; dLossCol7 = 0;
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = dLTCGDTAARate; dLossCol7 -= dLTCGDTAARate; dLTCGDTAARate = 0;
                }
            }
            #endregion
            // Copies the gain values to sprCurrYearSetoff_Sheet1 column 1 and to the matching text
            // boxes. These are the column 12 values as stored on the sheet, not the locals reduced
            // by the set-off above. Val turns empty or non-numeric cells into 0.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Text box copy of the row 1 gain, written as the number's default string form.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            // Target rows on the second sheet are not in step with the source rows. Source rows 1
            // to 9 go to rows 6, 16, 7, 8, 9, 10, 17, 11 and 12 in that order, so keep the pairs
            // together when editing.
            sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            // Row 6 (LTCG10) goes to row 10 of the second sheet and to txtLTCG10Per.
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            // Row 7 (LTCG125) goes to row 17, outside the otherwise consecutive block of rows 10
            // to 12.
            sprCurrYearSetoff_Sheet1.Cells[17, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            // Row 9 (LTCGDTAARate) goes to row 12 and to txtLTCGDTAARate.
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(
                sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
        }
        #endregion
    }
}
