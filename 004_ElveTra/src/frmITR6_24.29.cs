/*
 * Recalculates derived rows in the DPM and DOA grids whenever either grid changes. It then copies
 * selected results into the DEP and DCG grids, whose row 13 feeds one cell each on the STCG and
 * SchBP sheets. Each change handler walks a fixed column range and rebuilds rows from input rows
 * in the same column. When the auto-calculate box is ticked, it also calls a per-column
 * calculation, and it always ends with Cal_DEP_DCG so the summary grids track the latest totals.
 * Every cell is read through Conversion.Val, so a blank cell counts as 0 and text contributes only
 * its leading number.
 */
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;

namespace ElveTra;

public partial class frmITR6_24
{
	/// <summary>
	/// Rebuilds rows 3, 6, 12, 14 and 18 of DPM columns 1 to 4 from the input rows of the same
	/// column, then refreshes the summary grids. The sender and event arguments are not used: every
	/// column is recomputed, whichever cell changed.
	/// </summary>
	private void sprDPM_Change(object sender, ChangeEventArgs e)
	{
		checked
		{
			// Loop counter over DPM columns 1 to 4; column 0 is never written here.
			short num = 1;
			double num2;
			double num3;
			do
			{
				// Reset for each column so no value carries over from the previous column.
				num2 = 0.0;
				// Row 3 is row 0 plus row 1 minus row 2, floored at 0 by the next check.
				sprDPM_Sheet1.Cells[3, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, (int)num].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int)num].Value)) < 0.0)
				{
					sprDPM_Sheet1.Cells[3, (int)num].Value = 0;
				}
				// num3 is the unfloored shortfall, the negative of row 0 + row 1 - row 2. It is
				// positive only when row 3 was clamped to 0.
				num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[2, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[1, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[0, (int)num].Value));
				// Row 6 is row 4 minus row 5, reduced by any shortfall from num3, and 0 when row 4
				// is below row 5. Example: row 4 = 50, row 5 = 10, num3 = 15 gives 50 - 10 - 15 =
				// 25. If num3 = -90, the result is 40.
				sprDPM_Sheet1.Cells[6, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int)num].Value)) < 0.0, 0, (num3 > 0.0) ? (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int)num].Value)) - num3) : (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int)num].Value)))));
				// num2 holds the positive row 6 for the row-18 formula. Otherwise row 6 is forced
				// to 0 and num2 becomes row 5 minus row 4. The subtraction of num2 in the row-18
				// branch then works out to adding row 4 minus row 5.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int)num].Value)) > 0.0)
				{
					num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int)num].Value));
				}
				else
				{
					sprDPM_Sheet1.Cells[6, (int)num].Value = 0;
					num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[5, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[4, (int)num].Value));
				}
				// Runs before rows 12 and 14 are summed, so those sums see whatever the external
				// calculation leaves in the sheet. It uses the active column, not the loop column,
				// and is called on every pass of the loop.
				if (chkAutoCalculatrDEM.Checked & (sprDPM_Sheet1.ActiveColumnIndex > 0))
				{
					DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
				}
				// Row 12 totals rows 7 through 11, and row 14 is that total minus row 13.
				sprDPM_Sheet1.Cells[12, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[7, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[8, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[9, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[10, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[11, (int)num].Value));
				sprDPM_Sheet1.Cells[14, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[13, (int)num].Value));
				// A nonzero row 17 forces row 18 to 0. Otherwise row 18 is row 3 plus the row-6 or
				// num2 adjustment minus row 12, floored at 0.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, (int)num].Value)) == 0.0)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int)num].Value)) == 0.0)
					{
						sprDPM_Sheet1.Cells[18, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int)num].Value)) - num2 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int)num].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int)num].Value)) - num2 - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int)num].Value))));
					}
					else
					{
						// Example: row 3 = 90, row 6 = 40, row 12 = 60 gives row 18 = 70. If row
						// 12 were 200, the negative result is replaced by 0.
						sprDPM_Sheet1.Cells[18, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int)num].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[12, (int)num].Value))));
					}
				}
				else
				{
					sprDPM_Sheet1.Cells[18, (int)num].Value = 0;
				}
				// The increment is unchecked inside the checked block, but with the loop ending at
				// 4 the short counter cannot overflow.
				num = (short)unchecked(num + 1);
			}
			while (num <= 4);
			// Runs once after all four columns are rebuilt, so DEP and DCG copy finished values.
			Cal_DEP_DCG();
		}
	}

	/// <summary>
	/// Same pattern as sprDPM_Change for DOA columns 2 to 7. The differences: row 9 is the sum of
	/// rows 7 and 8, row 11 is row 9 minus row 10, and row 15 is the floored result, suppressed
	/// when row 14 is nonzero.
	/// </summary>
	private void sprDOA_Change(object sender, ChangeEventArgs e)
	{
		checked
		{
			short num = 2;
			double num2;
			do
			{
				sprDOA_Sheet1.Cells[3, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, (int)num].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, (int)num].Value)) < 0.0)
				{
					sprDOA_Sheet1.Cells[3, (int)num].Value = 0;
				}
				// num2 here plays the role num3 plays in the DPM handler: the shortfall of row 0 +
				// row 1 against row 2.
				num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[1, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, (int)num].Value));
				sprDOA_Sheet1.Cells[6, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, (int)num].Value)) < 0.0, 0, (num2 > 0.0) ? (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, (int)num].Value)) - num2) : (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, (int)num].Value)))));
				// Negative row 6 is simply cleared; unlike the DPM handler, no separate row 5
				// minus row 4 value is kept.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, (int)num].Value)) < 0.0)
				{
					sprDOA_Sheet1.Cells[6, (int)num].Value = 0;
				}
				if (chkAutoCalculatrDEM.Checked & (sprDOA_Sheet1.ActiveColumnIndex > 0))
				{
					DOACalculation(sprDOA_Sheet1.ActiveColumnIndex);
				}
				sprDOA_Sheet1.Cells[9, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[7, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[8, (int)num].Value));
				sprDOA_Sheet1.Cells[11, (int)num].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[10, (int)num].Value));
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, (int)num].Value)) == 0.0)
				{
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, (int)num].Value)) == 0.0)
					{
						// When row 6 is 0, row 4 minus row 5 is added directly. Example: row 3 =
						// 90, row 4 = 10, row 5 = 30, row 9 = 50 gives 20, and any negative result
						// gives 0.
						sprDOA_Sheet1.Cells[15, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, (int)num].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[4, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, (int)num].Value))));
					}
					else
					{
						sprDOA_Sheet1.Cells[15, (int)num].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, (int)num].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[3, (int)num].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[6, (int)num].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[9, (int)num].Value))));
					}
				}
				else
				{
					sprDOA_Sheet1.Cells[15, (int)num].Value = 0;
				}
				num = (short)unchecked(num + 1);
			}
			while (num <= 7);
			// Column 1 is outside the loop, so its row 15 is just a copy of its row 0.
			sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[0, 1].Value));
			Cal_DEP_DCG();
		}
	}

	/// <summary>
	/// Copies DPM and DOA results into column 2 of DEP and DCG. DPM columns 1 to 4 map to rows 1 to
	/// 4. DOA columns 2 to 7 map to rows 7, 8, 9, 11, 12 and 13, so rows 5, 6 and 10 are left
	/// untouched. Both change handlers call it after their loops.
	/// </summary>
	private void Cal_DEP_DCG()
	{
		checked
		{
			// For each DPM column, a positive row 15 takes precedence; zero or negative falls back
			// to row 14. DOA uses rows 12 and 11 the same way.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 1].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 1].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, 1].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 2].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 2].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, 2].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 3].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 3].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, 3].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 4].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[15, 4].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[14, 4].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 2].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 2].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 2].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 3].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 3].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 3].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 4].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 4].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 4].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 5].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 5].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 5].Value));
			}
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 6].Value)) > 0.0)
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 6].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 6].Value));
			}
			// Column 7 tests for nonzero rather than positive, so a negative row 12 is copied
			// instead of falling back to row 11.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 7].Value)) != 0.0)
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 7].Value));
			}
			else
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 7].Value));
			}
			// The DCG rows copy DPM row 17 and DOA row 14 unconditionally, with the same row
			// mapping as DEP.
			sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 1].Value));
			sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 2].Value));
			sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 3].Value));
			sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 4].Value));
			sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 2].Value));
			sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 3].Value));
			sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 4].Value));
			sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 5].Value));
			sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 6].Value));
			sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 7].Value));
		}
	}

	/// <summary>
	/// Passes DCG row 13, column 2 (sourced from DOA column 7, row 14) to cell 46,4 of the STCG
	/// sheet.
	/// </summary>
	private void sprDCG_Change(object sender, ChangeEventArgs e)
	{
		sprSTCG_Sheet1.Cells[46, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDCG_Sheet1.Cells[13, 2].Value));
	}

	/// <summary>
	/// Passes DEP row 13, column 2 (sourced from DOA column 7, row 12 or 11) to cell 44,5 of the
	/// SchBP sheet.
	/// </summary>
	private void sprDEP_Change(object sender, ChangeEventArgs e)
	{
		sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDEP_Sheet1.Cells[13, 2].Value));
	}
}
