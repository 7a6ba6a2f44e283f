/*
 * Keeps a set of linked FarPoint Spread grids in step: editing the DPM or DOA grid recomputes
 * derived rows column by column, then Cal_DEP_DCG copies chosen totals from both grids into the
 * DEP and DCG grids. Edits to DCG and DEP in turn push one cell each into the STCG and SchBP
 * grids. Every cell is read through Conversion.Val, so empty cells count as 0. Both recalculation
 * handlers end by calling Cal_DEP_DCG, so DEP and DCG always reflect the latest DPM and DOA
 * results.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra;

public partial class frmITR6_26 : Form
{
	/// <summary>
	/// Recomputes data columns 1 to 4 of the DPM grid, one column at a time. Row 3 is row0 + row1 -
	/// row2, floored at 0. Row 6 is row4 - row5, reduced by any shortfall of row 3. Row 12 sums
	/// rows 7 to 11, and row 14 is row 12 minus row 13. Row 18 is a floored balance that is forced
	/// to 0 when row 17 is non-zero. Worked example: row0=100, row1=20, row2=150 gives row3=0 and
	/// num4=30; with row4=50 and row5=10, row6=40-30=10 and num2=10; if rows 7 to 11 sum to 5 and
	/// row17=0, row18=0+10-5=5.
	/// </summary>
	private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		short num1 = 1;
		double num2;
		short num3;
		do
		{
			// num2 carries into the row 18 formula which amount to deduct. Resetting it here keeps
			// a column from using the previous column's value.
			num2 = 0.0;
			sprDPM_Sheet1.Cells[3, num1].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, num1].Value);
			if (Conversion.Val(sprDPM_Sheet1.Cells[3, num1].Value) < 0.0)
			{
				sprDPM_Sheet1.Cells[3, num1].Value = 0;
			}
			// num4 is the unfloored shortfall, the negative of row 3 before clamping. It is
			// positive only when row 2 exceeds row0 + row1.
			double num4 = Conversion.Val(sprDPM_Sheet1.Cells[2, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[1, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[0, num1].Value);
			// Interaction.IIf evaluates both branches before choosing one. The result is 0 when
			// row4 - row5 is negative; otherwise the shortfall num4 is deducted when it is
			// positive.
			sprDPM_Sheet1.Cells[6, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, num1].Value) < 0.0, 0, (num4 > 0.0) ? (Conversion.Val(sprDPM_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, num1].Value) - num4) : (Conversion.Val(sprDPM_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, num1].Value))));
			// The shortfall deduction can still leave row 6 negative. In that case row 6 is
			// clamped to 0, and num2 becomes row5 - row4, which is zero or negative here.
			if (Conversion.Val(sprDPM_Sheet1.Cells[6, num1].Value) > 0.0)
			{
				num2 = Conversion.Val(sprDPM_Sheet1.Cells[6, num1].Value);
			}
			else
			{
				sprDPM_Sheet1.Cells[6, num1].Value = 0;
				num2 = Conversion.Val(sprDPM_Sheet1.Cells[5, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, num1].Value);
			}
			// Sits inside the column loop, so when auto-calculation is on, DPMCalculation runs for
			// the active column once per looped column, four times in all. It runs before rows 12
			// and 14 are rebuilt, so those sums see any values it writes.
			if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
			{
				DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
			}
			sprDPM_Sheet1.Cells[12, num1].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[9, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, num1].Value);
			sprDPM_Sheet1.Cells[14, num1].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[13, num1].Value);
			// A non-zero row 17 overrides the balance and forces row 18 to 0. Row 17 is also the
			// value that Cal_DEP_DCG copies into DCG.
			if (Conversion.Val(sprDPM_Sheet1.Cells[17, num1].Value) == 0.0)
			{
				if (Conversion.Val(sprDPM_Sheet1.Cells[6, num1].Value) == 0.0)
				{
					sprDPM_Sheet1.Cells[18, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[3, num1].Value) - num2 - Conversion.Val(sprDPM_Sheet1.Cells[12, num1].Value) < 0.0, 0, Conversion.Val(sprDPM_Sheet1.Cells[3, num1].Value) - num2 - Conversion.Val(sprDPM_Sheet1.Cells[12, num1].Value)));
				}
				else
				{
					sprDPM_Sheet1.Cells[18, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, num1].Value) < 0.0, 0, Conversion.Val(sprDPM_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, num1].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, num1].Value)));
				}
			}
			else
			{
				sprDPM_Sheet1.Cells[18, num1].Value = 0;
			}
			// The loop stops after column 4, so the short counter never approaches overflow.
			num3 = checked((short)unchecked(num1 + 1));
			num1 = num3;
		}
		while (num3 <= 4);
		Cal_DEP_DCG();
	}

	/// <summary>
	/// Runs the same pattern as sprDPM_Change, but over DOA columns 2 to 7. Row 9 is row7 + row8,
	/// row 11 is row 9 minus row 10, and row 15 is a floored balance that is zeroed by a non-zero
	/// row 14. Unlike DPM, row 6 here is simply clamped, and num2 is only the shortfall.
	/// </summary>
	private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		short num1 = 2;
		double num2;
		short num3;
		do
		{
			sprDOA_Sheet1.Cells[3, num1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, num1].Value);
			if (Conversion.Val(sprDOA_Sheet1.Cells[3, num1].Value) < 0.0)
			{
				sprDOA_Sheet1.Cells[3, num1].Value = 0;
			}
			num2 = Conversion.Val(sprDOA_Sheet1.Cells[2, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, num1].Value);
			sprDOA_Sheet1.Cells[6, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, num1].Value) < 0.0, 0, (num2 > 0.0) ? (Conversion.Val(sprDOA_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, num1].Value) - num2) : (Conversion.Val(sprDOA_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, num1].Value))));
			if (Conversion.Val(sprDOA_Sheet1.Cells[6, num1].Value) < 0.0)
			{
				sprDOA_Sheet1.Cells[6, num1].Value = 0;
			}
			if (chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0)
			{
				DOACalculation(sprDOA_Sheet1.ActiveColumnIndex);
			}
			sprDOA_Sheet1.Cells[9, num1].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, num1].Value);
			sprDOA_Sheet1.Cells[11, num1].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, num1].Value);
			if (Conversion.Val(sprDOA_Sheet1.Cells[14, num1].Value) == 0.0)
			{
				// When row 6 is 0, the balance uses row4 - row5 directly, so it can still go below
				// zero before the floor applies. Example: row3=0, row4=10, row5=30, row9=0 gives
				// -20, stored as 0.
				if (Conversion.Val(sprDOA_Sheet1.Cells[6, num1].Value) == 0.0)
				{
					sprDOA_Sheet1.Cells[15, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, num1].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, num1].Value)));
				}
				else
				{
					sprDOA_Sheet1.Cells[15, num1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, num1].Value) < 0.0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, num1].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, num1].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, num1].Value)));
				}
			}
			else
			{
				sprDOA_Sheet1.Cells[15, num1].Value = 0;
			}
			num3 = checked((short)unchecked(num1 + 1));
			num1 = num3;
		}
		while (num3 <= 7);
		// Column 1 lies outside the loop; its row 15 is set straight from its row 0.
		sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
		Cal_DEP_DCG();
	}

	/// <summary>
	/// Copies DPM and DOA results into column 2 of DEP and DCG. For DEP, row 15 or row 12 is used
	/// when positive, otherwise row 14 or row 11. DPM columns 1 to 4 map to rows 1 to 4. DOA
	/// columns 2 to 4 map to rows 7 to 9, and columns 5 to 7 map to rows 11 to 13, so row 10 is
	/// never written.
	/// </summary>
	private void Cal_DEP_DCG()
	{
		if (Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 1].Value);
		}
		if (Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 2].Value);
		}
		if (Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 3].Value);
		}
		if (Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value);
		}
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
		}
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
		}
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
		}
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
		}
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0.0)
		{
			sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
		}
		// This DOA column 7 check uses non-zero rather than greater than zero, so a negative row
		// 12 is copied instead of falling back to row 11. The value lands in DEP row 13, which
		// sprDEP_Change forwards to SchBP.
		if (Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) != 0.0)
		{
			sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
		}
		else
		{
			sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
		}
		// DCG takes DPM row 17 and DOA row 14 unconditionally, using the same row mapping as DEP.
		sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
		sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
		sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
		sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
		sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
		sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
		sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
		sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
		sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
		sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
	}
	private void sprDCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		// Forwards DCG row 13, which comes from DOA column 7, to STCG cell (46, 4).
		sprSTCG_Sheet1.Cells[46, 4].Value = Conversion.Val(sprDCG_Sheet1.Cells[13, 2].Value);
	}
	private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
	{
		// Forwards DEP row 13 to SchBP cell (44, 5).
		sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
	}
}
