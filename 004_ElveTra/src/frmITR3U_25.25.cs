/*
 * Keeps figures on two spreadsheet grids of the form in step. One method limits the amounts in
 * column 2 of the brought-forward losses sheet so that none exceeds column 1 of its row. The other
 * takes one amount from column 5 of a losses row and spreads it over columns 5 down to 1 of a row
 * on the current-year set-off sheet. Every cell is read through Conversion.Val, so text that is
 * not a number counts as zero.
 */
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Only rows 5 to 10 and 15 to 16 are limited; rows 11 to 14 are left as they are. When
        /// column 2 is too large, it gets the raw value of column 1, not the parsed number.
        /// </summary>
        private void RecalculateBFLALoss()
        {
            for (short intRow = 5; intRow <= 10; intRow++)
            {
                if ((double)Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value) > (double)Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value;
                }
            }

            for (short intRow = 15; intRow <= 16; intRow++)
            {
                if ((double)Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value) > (double)Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value;
                }
            }
        }

        /// <summary>
        /// Walks the current-year row from column 5 down to column 2, lowering each column to what
        /// is left of the amount. Column 1 then gets the final remainder. Example: amount 100,
        /// columns 5/4/3 = 30/50/40: 70 is left after column 5 and 20 after column 4, so column 3
        /// becomes 20 and columns 2 and 1 become 0.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double shareOfAmt = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);

            // A column that is smaller than what is left keeps its value and is taken out of the
            // remainder. A column equal to or larger than the remainder is lowered to it, and the
            // remainder becomes 0.
            if (shareOfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                shareOfAmt = shareOfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = shareOfAmt;
                shareOfAmt = 0;
            }
            if (shareOfAmt > 0)
            {
                if (shareOfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    shareOfAmt = shareOfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = shareOfAmt;
                    shareOfAmt = 0;
                }
            }
            else
            {
                // Once the amount is used up, every column to the right of the one that took the
                // last of it is cleared.
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;

            }
            if (shareOfAmt > 0)
            {
                if (shareOfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    shareOfAmt = shareOfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = shareOfAmt;
                    shareOfAmt = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
            }
            if (shareOfAmt > 0)
            {
                if (shareOfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    shareOfAmt = shareOfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = shareOfAmt;
                    shareOfAmt = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }
            // Column 1 is overwritten with any amount left over, even if that is more than it held
            // before; if nothing is left, it is set to 0.
            if (shareOfAmt > 0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = shareOfAmt;
                shareOfAmt = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }
    }
}
