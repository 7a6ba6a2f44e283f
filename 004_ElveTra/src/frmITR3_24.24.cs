/*
 * Caps values in one grid and spreads an amount across the columns of a row in another grid.
 * RecalculateBFLALoss limits column 2 of rows 5 to 10 in sprSetoffBfLosses_Sheet1 to column 1 of
 * the same row. FillCGQuartlyBreakUp takes the amount in column 5 of one sprSetoffBfLosses_Sheet1
 * row and uses it up against one sprSetOffCY_Sheet1 row, from column 5 down to column 1.
 */
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using ElveTra;
using word = Microsoft.Office.Interop.Word;
namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void RecalculateBFLALoss()
        {
            // For CG
            short inti;
            // Covers rows 5 through 10 inclusive.
            for (inti = 5; inti <= 10; inti++)
            {
                // Conversion.Val turns text that is not numeric into 0. A cell holding 800 in
                // column 2 with 500 in column 1 is set to 500.
                if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[inti, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[inti, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[inti, 2].Value = sprSetoffBfLosses_Sheet1.Cells[inti, 1].Value;
                }
            }
        }
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            // Running remainder; each column step below takes what it can from it.
            double dblAmtBFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
            // A column whose value is below the remainder keeps its value and is subtracted.
            // Otherwise it is set to the remainder, which then becomes 0.
            if (dblAmtBFLA > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                dblAmtBFLA -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                // When equal, the cell is rewritten with its own value.
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = dblAmtBFLA;
                dblAmtBFLA = 0;
            }
            if (dblAmtBFLA > 0d)
            {
                if (dblAmtBFLA > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    dblAmtBFLA -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = dblAmtBFLA;
                    dblAmtBFLA = 0;
                }
            }
            else
            {
                // With nothing left, every lower column is zeroed. For example, remainder 100
                // against columns 5, 4, 3 holding 30, 50, 40 leaves 30, 50, 20, 0, 0.
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
            if (dblAmtBFLA > 0d)
            {
                if (dblAmtBFLA > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    dblAmtBFLA -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = dblAmtBFLA;
                    dblAmtBFLA = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
            }
            if (dblAmtBFLA > 0d)
            {
                if (dblAmtBFLA > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    dblAmtBFLA -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = dblAmtBFLA;
                    dblAmtBFLA = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }
            // Column 1 takes the whole leftover, even if it exceeds that cell's previous value.
            if (dblAmtBFLA > 0d)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = dblAmtBFLA;
                dblAmtBFLA = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        } //FillCGQuartlyBreakUp
    }
}
