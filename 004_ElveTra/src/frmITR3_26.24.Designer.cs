using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private void RecalculateBFLALoss()
        {
            short rwIndex = 5;
            do
            {
                if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[rwIndex, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[rwIndex, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[rwIndex, 2].Value = sprSetoffBfLosses_Sheet1.Cells[rwIndex, 1].Value;
                }
                rwIndex = (short)(rwIndex + 1);
            }
            while (!(rwIndex > 10));
        }
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double curBreakUpVal = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
            if (curBreakUpVal > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                curBreakUpVal = curBreakUpVal - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = curBreakUpVal;
                curBreakUpVal = 0;
            }
            if (curBreakUpVal > 0)
            {
                if (curBreakUpVal > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    curBreakUpVal = curBreakUpVal - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = curBreakUpVal;
                    curBreakUpVal = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
            if (curBreakUpVal > 0)
            {
                if (curBreakUpVal > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    curBreakUpVal = curBreakUpVal - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = curBreakUpVal;
                    curBreakUpVal = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
            }
            if (curBreakUpVal > 0)
            {
                if (curBreakUpVal > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    curBreakUpVal = curBreakUpVal - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = curBreakUpVal;
                    curBreakUpVal = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }
            if (curBreakUpVal > 0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = curBreakUpVal;
                curBreakUpVal = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }
    }
}
