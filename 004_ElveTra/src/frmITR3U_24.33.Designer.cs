using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		private void RecalculateBFLALoss()
		{
			short intRow = 5;
			do
			{
				if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value))
				{
					sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value;
				}
				intRow += 1;
			}
			while (intRow <= 10);
		}
		private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
		{
			double LongUsed = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value);
			if (LongUsed > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
			{
				LongUsed -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = LongUsed;
				LongUsed = 0;
			}
			if (LongUsed > 0)
			{
				if (LongUsed > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
				{
					LongUsed -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = LongUsed;
					LongUsed = 0;
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
			}
			if (LongUsed > 0)
			{
				if (LongUsed > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
				{
					LongUsed -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = LongUsed;
					LongUsed = 0;
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
			}
			if (LongUsed > 0)
			{
				if (LongUsed > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
				{
					LongUsed -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
				}
				else
				{
					sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = LongUsed;
					LongUsed = 0;
				}
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
				sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
			}
			if (LongUsed > 0)
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = LongUsed;
				LongUsed = 0;
			}
			else
			{
				sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
			}
		}
	}
}
