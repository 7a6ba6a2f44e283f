/*
 * Two helpers for a form's set-off grids keep brought-forward loss figures within the amounts
 * available to absorb them. RecalculateBFLALoss clamps one column of the brought-forward loss
 * sheet against its neighbouring column. FillCGQuartlyBreakUp takes the loss figure from one row
 * of that sheet and spreads it across the five period columns of a row in the current-year set-off
 * sheet. It fills them from the last column back to the first. Both methods only rewrite cell
 * values and return nothing, so callers read the grids afterwards for the result.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using mshtml;
using Syncfusion.DocIO.DLS;
namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
        #region "for SetoffCYLoss"

        /// <summary>
        /// For each covered row, column 2 may not exceed column 1. A larger value is overwritten
        /// with column 1's value, so for example 900 against 600 becomes 600.
        /// </summary>
        private void RecalculateBFLALoss()
        {
            for (short intBFLARow = 5; intBFLARow <= 10; intBFLARow++)
            {
                if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 2].Value = sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 1].Value;
                }
            }

            // Rows 11 to 14 are skipped and keep whatever column 2 holds.
            for (short intBFLARow = 15; intBFLARow <= 16; intBFLARow++)
            {
                if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 2].Value = sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 1].Value;
                }
            }
        }

        /// <summary>
        /// Walks columns 5, 4, 3, 2 in turn. A column smaller than the remaining loss keeps its
        /// value, and the loss is reduced by it. Otherwise the column takes the remaining loss, and
        /// every column before it is zeroed. For example, a loss of 100 against columns 5, 4 and 3
        /// holding 30, 50 and 40 leaves 30, 50, 20, 0, 0.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            //<Row  B/f Loss >
            double BFLoss = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
            if (BFLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                BFLoss = BFLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = BFLoss;
                BFLoss = 0;
            }
            if (BFLoss > 0)
            {
                if (BFLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    BFLoss = BFLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = BFLoss;
                    BFLoss = 0;
                }
            }
            else
            {
                // Once the loss is used up, the earlier columns are cleared so no stale amounts
                // remain.
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (int)(0);
            }

            if (BFLoss > 0)
            {
                if (BFLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    BFLoss = BFLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = BFLoss;
                    BFLoss = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = (int)(0);
            }

            if (BFLoss > 0)
            {
                if (BFLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    BFLoss = BFLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = BFLoss;
                    BFLoss = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (int)(0);
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (int)(0);
            }

            // Column 1 is not capped. Any loss still left after columns 5 to 2 all goes here, so
            // 200 against 30, 50, 40 and 20 puts 60 in column 1.
            if (BFLoss > 0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = BFLoss;
                BFLoss = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (int)(0);
            }
        }

        #endregion "for SetoffCYLoss"
    }
}
