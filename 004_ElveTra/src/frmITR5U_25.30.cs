/*
 * Caps one row of the current-year set-off grid so its columns 1 to 5 add up to no more than the
 * amount in column 5 of a given row of the brought-forward grid. The amount is spent against
 * column 5 first, then columns 4, 3 and 2, and column 1 takes whatever is left. Each column keeps
 * its value while the amount still exceeds it. Once the amount runs out, that column is set to the
 * rest of it and every column still to come is set to 0.
 */
using System.Data.Odbc;
using System.Runtime.CompilerServices;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using System.Data.SqlClient;
using BriteRex.API21;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium.Chrome;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Example: amount 100 and columns 5, 4, 3 holding 60, 30, 50 give 60, 30, 10, 0, 0 across
        /// columns 5 to 1. Only the current-year row is written.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double dblVal;

            // The amount to spread comes from column 5 of the brought-forward row.
            dblVal = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value));

            if (dblVal > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value)))
            {
                dblVal = dblVal - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value));
            }
            else
            {
                // The amount fits within column 5, so that cell is cut down to it. An equal amount
                // takes this branch too.
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = dblVal;
                dblVal = 0;
            }

            if (dblVal > 0)
            {
                if (dblVal > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value)))
                {
                    dblVal = dblVal - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = dblVal;
                    dblVal = 0;
                }
            }
            else
            {
                // Nothing is left after column 5, so columns 1 to 4 are zeroed.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
            }

            if (dblVal > 0)
            {
                if (dblVal > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value)))
                {
                    dblVal = dblVal - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = dblVal;
                    dblVal = 0;
                }
            }
            else
            {
                // The amount ran out at column 4 or earlier, so the lower columns get nothing.
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }

            if (dblVal > 0)
            {
                if (dblVal > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value)))
                {
                    dblVal = dblVal - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = dblVal;
                    dblVal = 0;
                }
            }
            else
            {
                // Column 2 is zeroed here again even when it was already zeroed earlier, and the
                // result is the same.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }

            // Column 1 gets the whole remainder, even if it is more than the value it held before.
            if (dblVal > 0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = dblVal;
                dblVal = 0d;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }
    }
}
