/*
 * Recomputes the derived rows of the sprDPM sheet for data columns 1 to 4 whenever a cell changes,
 * building each column's totals from sums and differences of its input rows, with several results
 * floored at zero. Within each column pass, DPMCalculation may run before rows 14, 16 and 20 are
 * worked out. Cal_DEP_DCG runs once, after all four columns are done.
 */
#pragma warning disable
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
  public partial class frmITR3_26 : Form
  {
    /// <summary>
    /// Every cell is read through Conversion.Val, so blank or non-numeric cells count as 0.
    /// </summary>
    private void sprDPM_Change(object sender, ChangeEventArgs e)
    {
      checked
      {
        // Column 0 is never recalculated; the loop covers columns 1 through 4.
        short col = 1;
        do
        {
          sprDPM_Sheet1.Cells[2, (int) col].Value = (object) (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, (int) col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, (int) col].Value)));
          // Row 5 uses the row 2 value written just above, so these two lines must stay in this
          // order. A negative result is replaced by 0 below.
          sprDPM_Sheet1.Cells[5, (int) col].Value = (object) (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, (int) col].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int) col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int) col].Value)));
          if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int) col].Value)) < 0.0)
            sprDPM_Sheet1.Cells[5, (int) col].Value = (object) 0;
          // num2 is the unclamped row 5 value with its sign flipped. When positive, it reduces row
          // 8.
          double num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int) col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int) col].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, (int) col].Value));
          // Example: row6=100, row7=30, row2=50, row3=10, row4=80 gives num2=20, so row 8 = 70 -
          // 20 = 50. If row6 is less than row7, row 8 is 0.
          sprDPM_Sheet1.Cells[8, (int) col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, (int) col].Value)) < 0.0, (object) 0, num2 <= 0.0 ? (object) ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, (int) col].Value))) : (object) ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, (int) col].Value)) - num2)));
          double num3;
          // If row 8 is not positive, it is forced to 0 and num3 becomes row7 - row6, which can
          // itself be negative.
          if ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, (int) col].Value)) > 0.0)
          {
            num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, (int) col].Value));
          }
          else
          {
            sprDPM_Sheet1.Cells[8, (int) col].Value = (object) 0;
            num3 = (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int) col].Value));
          }
          // This passes the active column, not col, so the same column can be recalculated on each
          // of the four passes.
          if (this.chkAutoCalculatrDEM.Checked && sprDPM_Sheet1.ActiveColumnIndex > (short) 0)
            this.DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
          if (this.blnRefDPM)
            this.DPMCalculation(col);
          // Row 14 sums rows 9 to 13, and row 16 is row 14 minus row 15.
          sprDPM_Sheet1.Cells[14, (int) col].Value = (object) ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, (int) col].Value)) + (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, (int) col].Value)) + (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, (int) col].Value)) + (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int) col].Value)) + (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, (int) col].Value)));
          sprDPM_Sheet1.Cells[16, (int) col].Value = (object) ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, (int) col].Value)));
          // Any nonzero row 19 forces row 20 to 0.
          if ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, (int) col].Value)) == 0.0)
          {
            // With row 8 at zero, num3 is subtracted; otherwise row 8 is added. Example: row5=100,
            // num3=30, row14=50 gives 20, while row14=80 gives -10, which is floored to 0.
            if ((double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, (int) col].Value)) == 0.0)
            {
              double num5 = (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int) col].Value)) - num3 - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, (int) col].Value));
              sprDPM_Sheet1.Cells[20, (int) col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(num5 < 0.0, (object) 0, (object) num5));
            }
            else
            {
              double num5 = (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int) col].Value)) + (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, (int) col].Value)) - (double) Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, (int) col].Value));
              sprDPM_Sheet1.Cells[20, (int) col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(num5 < 0.0, (object) 0, (object) num5));
            }
          }
          else
            sprDPM_Sheet1.Cells[20, (int) col].Value = (object) 0;
          col += (short) 1;
        }
        while ((int) col <= 4);
        // Runs only after all four columns are updated, so it sees every column's new values.
        this.Cal_DEP_DCG();
      }
    }
  }
}
