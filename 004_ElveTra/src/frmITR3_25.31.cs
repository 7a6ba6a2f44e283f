/*
 * Recalculates the derived rows of the sprDPM sheet whenever a cell changes, working through
 * columns 1 to 4 in turn. Each pass reads entered rows as numbers through Conversion.Val and
 * writes sums and differences into result rows, clamping several at zero. It carries one amount in
 * a local from row 8 into row 20. When chkAutoCalculatrDEM is ticked, DPMCalculation runs inside
 * the loop, and Cal_DEP_DCG runs once after all four columns.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3_25 : Form
{
	/// <summary>
	/// Column 0 is never written; text that does not start with a number counts as zero through
	/// Conversion.Val.
	/// </summary>
	private void sprDPM_Change(object sender, ChangeEventArgs e)
	{
		double num = default(double);
		short num2 = 1;
		checked
		{
			do
			{
				// num is the amount carried into row 20 and is reset each pass so one column's
				// value never reaches the next.
				num = 0.0;
				sprDPM_Sheet1.Cells[2, num2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, num2].Value));
				// Row 5 is rows 2 plus 3 minus 4, floored at zero by the next step.
				sprDPM_Sheet1.Cells[5, num2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, num2].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, num2].Value)) < 0.0)
				{
					sprDPM_Sheet1.Cells[5, num2].Value = 0;
				}
				// num3 is row 5's sum with the sign reversed, so it is positive exactly when row 5
				// was clamped.
				double num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, num2].Value));
				// Row 8 is row 6 minus row 7, less num3 when num3 is positive, and 0 when row 6
				// minus row 7 is negative. Example: rows 2, 3, 4 = 50, 10, 80 and rows 6, 7 = 100,
				// 30 give num3 = 20 and row 8 = 70 - 20 = 50.
				sprDPM_Sheet1.Cells[8, num2].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, num2].Value)) < 0.0, 0, (!(num3 > 0.0)) ? (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, num2].Value))) : (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, num2].Value)) - num3)));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, num2].Value)) > 0.0)
				{
					num = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, num2].Value));
				}
				else
				{
					sprDPM_Sheet1.Cells[8, num2].Value = 0;
					// With row 8 at zero, num takes row 7 minus row 6, which row 20 later
					// subtracts.
					num = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, num2].Value));
				}
				// Inside the loop, so a ticked box calls DPMCalculation once per pass, up to four
				// times per change, always for the active column, before rows 14 to 20 of the
				// current column are filled.
				if (chkAutoCalculatrDEM.Checked && sprDPM_Sheet1.ActiveColumnIndex > 0)
				{
					DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
				}
				// Row 14 totals rows 9 to 13; row 16 is that total less row 15.
				sprDPM_Sheet1.Cells[14, num2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, num2].Value));
				sprDPM_Sheet1.Cells[16, num2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, num2].Value));
				// Any non-zero row 19 forces row 20 to 0 for that column.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, num2].Value)) == 0.0)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, num2].Value)) == 0.0)
					{
						sprDPM_Sheet1.Cells[20, num2].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, num2].Value)) - num - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, num2].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, num2].Value)) - num - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, num2].Value))));
					}
					else
					{
						// Row 5 plus row 8 minus row 14, floored at zero; the example with row 14
						// = 20 gives 0 + 50 - 20 = 30.
						sprDPM_Sheet1.Cells[20, num2].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, num2].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, num2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, num2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, num2].Value))));
					}
				}
				else
				{
					sprDPM_Sheet1.Cells[20, num2].Value = 0;
				}
				num2 = (short)(num2 + 1);
			}
			while (num2 <= 4);
			Cal_DEP_DCG();
		}
	}
}
