/*
 * Splits a set of losses across a set of gains on one grid. It reads nine loss amounts from row 0
 * (columns 3 to 11) and nine gain amounts from column 12 (rows 1 to 9), then sets each loss off
 * against the gains in a fixed order of gain rows, writing each absorbed amount into that loss's
 * column. The gains are running balances shared by all nine passes, so the column order 5, 4, 3,
 * 6, 8, 10, 9, 11, 7 decides which loss gets first claim on a gain. A Boolean option read from a
 * shared option table picks one of two orderings. At the end, six results from column 9 are copied
 * to a second grid and to six text boxes.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra;
public partial class frmITR5_26 : Form
{
	/// <summary>
	/// Keeps no state between calls. Every run rereads the loss and gain inputs from
	/// sprCGSetOffLOsses_Sheet1, so calling it again after an edit recomputes the set-off from
	/// scratch. Amounts absorbed from a gain are written into rows 1 to 9 under the loss's column.
	/// The leftover loss and gain balances are kept only in locals and are dropped when the method
	/// returns.
	/// </summary>
	private void CGSetOff()
	{
		// Gains for rows 1 to 5 are declared here as zero, but each one is overwritten from column
		// 12 before the passes use it. Rows 6 to 9 are declared where they are read.
		double gainRow1 = 0.0;
		double gainRow2 = 0.0;
		double gainRow3 = 0.0;
		double gainRow4 = 0.0;
		double gainRow5 = 0.0;
		// checked turns on overflow checks for integer arithmetic only. All set-off arithmetic is
		// on double, so it never throws from this, and the only integer work is the loop counter.
		checked
		{
			double lossCol3;
			double lossCol8;
			double lossCol4;
			double lossCol5;
			double lossCol6;
			double lossCol7;
			double lossCol9;
			double lossCol10;
			double lossCol11;
			// Row 0 holds one loss per column. Conversion.Val reads the leading number of the cell
			// and gives 0 when there is none. A zero or negative loss skips that column's whole
			// pass, because every pass below is entered only when its loss is above zero.
			lossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
			lossCol4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
			lossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
			lossCol6 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
			lossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
			lossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
			lossCol9 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
			lossCol10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
			lossCol11 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
			// Blanks the output cells of rows 1 to 9 so that amounts from an earlier run do not
			// stay where this run writes nothing. Columns 6 and 12 are left alone: column 12 is
			// the gain input read next, and a cell in column 6 keeps its old contents unless the
			// column 6 pass overwrites it.
			for (int i = 1; i <= 9; i++)
			{
				sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
			}
			gainRow1 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			gainRow2 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			gainRow3 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			gainRow4 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			gainRow5 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			// Rows 6 to 9 are the gains most passes share. Each of them is visited by eight of the
			// nine loss columns, while rows 1 to 5 are each visited by four.
			double gainRow6 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			double gainRow7 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			double gainRow8 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			double gainRow9 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			// Looks up the STCGApp entry in TPITRMod1.dtOption. With no matching row the text
			// "False" is used, and with several matching rows only the first one counts. When a
			// row exists, Select runs twice: once for the count and once for the value.
			string stcgAppOption = ((TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length <= 0) ? "False" : TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString());
			// Both branches run the same nine passes in the same column order. They differ only in
			// where gain row 4 falls within the orders for loss columns 5, 4 and 3: early when the
			// option is true, late when it is false. A KeyValue that cannot be read as a Boolean
			// makes ToBoolean throw before any cell is written.
			if (Conversions.ToBoolean(stcgAppOption))
			{
				// Loss column 5 runs first, so it has first claim on each gain it visits. The
				// order is gain rows 4, 2, 8, 1, 7, 6, 5, 9. No step here checks whether loss is
				// still left. Once lossCol5 reaches 0, each later row with a positive gain takes
				// the first branch, gets 0 recorded, and keeps its gain unchanged.
				if (lossCol5 > 0.0)
				{
					// Each step takes the smaller of the running gain and the remaining loss,
					// records it, and subtracts it from both. Example: lossCol5 = 100 and gainRow4
					// = 60. Since 60 is less than 100, 60 is recorded, lossCol5 becomes 40 and
					// gainRow4 becomes 0. The next step, with gainRow2 = 70, records 40, leaving
					// gainRow2 = 30 and lossCol5 = 0.
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossCol5;
							gainRow4 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = gainRow4;
							lossCol5 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					// Gain row 2 is untouched so far; after this step it is still open to the
					// column 3, 6 and 7 passes.
					if (gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossCol5;
							gainRow2 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = gainRow2;
							lossCol5 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					// Gain row 8 is the first of the rows 6 to 9 gains that this pass reaches, so
					// loss column 5 is taken from it before any of the later columns that also use
					// row 8.
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossCol5;
							gainRow8 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = gainRow8;
							lossCol5 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					// Gain row 1 is shared later only with the column 4, 6 and 7 passes.
					if (gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
							gainRow1 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = gainRow1;
							lossCol5 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
							gainRow7 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = gainRow7;
							lossCol5 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
							gainRow6 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = gainRow6;
							lossCol5 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
							gainRow5 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = gainRow5;
							lossCol5 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					// Gain row 9 comes last for column 5. Any loss still left after this step is
					// dropped.
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossCol5;
							gainRow9 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = gainRow9;
							lossCol5 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Loss column 4 runs after column 5 and sees the gains that pass left. Its order
				// is gain rows 3, 4, 8, 1, 7, 6, 5, 9. Gain row 3 is untouched at this point,
				// because column 5 does not draw on it.
				if (lossCol4 > 0.0)
				{
					// Example: lossCol4 = 50, gainRow3 = 30, and gainRow4 = 80 left over from
					// column 5. Row 3 gives all 30, so cell [3, 4] = 30 and lossCol4 = 20. Row 4
					// then gives 20, so cell [4, 4] = 20, gainRow4 = 60 and lossCol4 = 0.
					if (gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
							gainRow3 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = gainRow3;
							lossCol4 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
							gainRow4 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = gainRow4;
							lossCol4 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					// Steps for rows 8, 7, 6 and 9 also require loss still left, so their cells
					// stay blank once the loss is used up. The unguarded steps for rows 3, 4, 1
					// and 5 instead write 0 whenever their gain is positive. A new step must pick
					// one of the two forms, and that choice decides whether a cell shows blank or
					// 0.
					if (lossCol4 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = lossCol4;
							gainRow8 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = gainRow8;
							lossCol4 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					// Unguarded step: with lossCol4 already 0 and gainRow1 positive, 0 is written
					// to cell [1, 4] and gainRow1 is left as it was.
					if (gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
							gainRow1 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = gainRow1;
							lossCol4 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
							gainRow7 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = gainRow7;
							lossCol4 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
							gainRow6 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = gainRow6;
							lossCol4 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// Gain row 5 is never drawn on by column 7, so after the column 6 pass its
					// remainder is not used again.
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
							gainRow5 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = gainRow5;
							lossCol4 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = lossCol4;
							gainRow9 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = gainRow9;
							lossCol4 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Loss column 3 uses gain rows 3, 4, 2, 8, 7, 6, 5, 9, with whatever columns 5 and
				// 4 left of them. Rows 3, 4, 2 and 5 are unguarded. Rows 8, 7, 6 and 9 are skipped
				// once lossCol3 is 0.
				if (lossCol3 > 0.0)
				{
					if (gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
							gainRow3 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = gainRow3;
							lossCol3 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					// By this point gain row 4 may already be reduced twice, by columns 5 and 4.
					// Here it comes second, before row 2.
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
							gainRow4 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = gainRow4;
							lossCol3 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					// Row 2 was last drawn on by column 5; column 4 skips it.
					if (gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
							gainRow2 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = gainRow2;
							lossCol3 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = lossCol3;
							gainRow8 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = gainRow8;
							lossCol3 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
							gainRow7 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = gainRow7;
							lossCol3 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
							gainRow6 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = gainRow6;
							lossCol3 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// Unguarded like rows 3, 4 and 2 above, so a positive gainRow5 writes 0 to
					// cell [5, 3] even when no loss is left.
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
							gainRow5 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = gainRow5;
							lossCol3 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = lossCol3;
							gainRow9 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = gainRow9;
							lossCol3 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Loss column 6 visits gain rows 3, 8, 2, 1, 7, 6, 5, 9. Every step is guarded on
				// loss left, so only rows that actually absorb something are written. Column 6 is
				// not blanked at the start, so its other cells in rows 1 to 9 keep whatever they
				// held before this call.
				if (lossCol6 > 0.0)
				{
					if (lossCol6 > 0.0 && gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
							gainRow3 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = gainRow3;
							lossCol6 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					// Gain row 8 comes second for this column, ahead of rows 2 and 1, unlike
					// columns 5, 4 and 3, which reach row 8 after their first few rows.
					if (lossCol6 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = lossCol6;
							gainRow8 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = gainRow8;
							lossCol6 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
							gainRow2 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = gainRow2;
							lossCol6 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
							gainRow1 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = gainRow1;
							lossCol6 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
							gainRow7 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = gainRow7;
							lossCol6 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
							gainRow6 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = gainRow6;
							lossCol6 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// Last use of gain row 5 in either branch; anything it still holds after this
					// step is unused.
					if (lossCol6 > 0.0 && gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
							gainRow5 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = gainRow5;
							lossCol6 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = lossCol6;
							gainRow9 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = gainRow9;
							lossCol6 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Loss column 8 draws only on gain rows 8, 7 and 9. Each of the three cells always
				// gets a number when this pass runs. It gets the absorbed amount; or 0 once the
				// loss is used up, since gain >= 0 then holds; or 0 from the else branch when the
				// gain is not positive. Example: lossCol8 = 25, gainRow8 = 0, gainRow7 = 10,
				// gainRow9 = 40 gives cells 0, 10 and 15, leaving gainRow9 = 25.
				if (lossCol8 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = lossCol8;
							gainRow8 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = gainRow8;
							lossCol8 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						// Written as an explicit 0 so the cell shows a number rather than the
						// blank left by the clearing loop.
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
							gainRow7 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = gainRow7;
							lossCol8 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						// Same explicit 0 for row 7 when its gain is already used up or not
						// positive.
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = lossCol8;
							gainRow9 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = gainRow9;
							lossCol8 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						// Row 9's cell in this column gets a 0 here when no gain is left, so all
						// three cells of the pass are filled.
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}
				// Loss column 10 draws on gain rows 7, 6 and 9, after columns 5, 4, 3, 6 and (for
				// rows 7 and 9) 8 have taken their share. Its three cells are filled by the same
				// rules as in the column 8 pass.
				if (lossCol10 > 0.0)
				{
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = lossCol10;
							gainRow7 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = gainRow7;
							lossCol10 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}
					// Gain row 6 is first touched by a loss column that uses only rows 6 to 9
					// here; columns 9, 11 and 7 draw on it after this.
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = lossCol10;
							gainRow6 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = gainRow6;
							lossCol10 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = lossCol10;
							gainRow9 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = gainRow9;
							lossCol10 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}
				// Loss column 9 draws on gain rows 8, 6 and 9. It runs after column 10 even though
				// its number is lower, so column 10 has already had first claim on rows 6 and 9,
				// and column 8 on rows 8 and 9. Its cell at row 6 is one of the values copied out
				// at the end.
				if (lossCol9 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = lossCol9;
							gainRow8 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = gainRow8;
							lossCol9 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}
					// Writes cell [6, 9], which is read back below and copied to row 9 of the
					// current-year grid and to txtLTCGDTAARate.
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
							gainRow6 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = gainRow6;
							lossCol9 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = lossCol9;
							gainRow9 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = gainRow9;
							lossCol9 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}
				// Loss column 11 draws on gain rows 8, 7 and 6, using whatever the seven earlier
				// passes left of them. Like columns 8, 10 and 9, it writes all three of its cells.
				if (lossCol11 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = lossCol11;
							gainRow8 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = gainRow8;
							lossCol11 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = lossCol11;
							gainRow7 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = gainRow7;
							lossCol11 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = lossCol11;
							gainRow6 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = gainRow6;
							lossCol11 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}
				}
				// Loss column 7 runs last, so it gets only what every other column left. Its steps
				// check neither the gain nor the remaining loss, so all eight cells in rows 3, 2,
				// 8, 1, 7, 6, 4 and 9 are written. A zero gain records 0 and leaves the loss
				// unchanged. Row 5 is not drawn on.
				if (lossCol7 > 0.0)
				{
					// Example, assuming no negative gains: lossCol7 = 10, gainRow3 = 0, gainRow2 =
					// 4, gainRow8 = 20. Row 3 records 0. Row 2 records 4 and leaves lossCol7 = 6.
					// Row 8 records 6, leaving gainRow8 = 14 and lossCol7 = 0. Rows 1, 7, 6, 4 and
					// 9 then each record 0.
					if (gainRow3 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = lossCol7;
						gainRow3 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = gainRow3;
						lossCol7 -= gainRow3;
						gainRow3 = 0.0;
					}
					if (gainRow2 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = lossCol7;
						gainRow2 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = gainRow2;
						lossCol7 -= gainRow2;
						gainRow2 = 0.0;
					}
					if (gainRow8 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = lossCol7;
						gainRow8 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = gainRow8;
						lossCol7 -= gainRow8;
						gainRow8 = 0.0;
					}
					if (gainRow1 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = lossCol7;
						gainRow1 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = gainRow1;
						lossCol7 -= gainRow1;
						gainRow1 = 0.0;
					}
					// Gain row 7 has by now been drawn on by columns 5, 4, 3, 6, 8, 10 and 11.
					if (gainRow7 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
						gainRow7 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = gainRow7;
						lossCol7 -= gainRow7;
						gainRow7 = 0.0;
					}
					if (gainRow6 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
						gainRow6 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = gainRow6;
						lossCol7 -= gainRow6;
						gainRow6 = 0.0;
					}
					// Gain row 4 comes second to last here, after columns 5, 4 and 3 have already
					// used it.
					if (gainRow4 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = lossCol7;
						gainRow4 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = gainRow4;
						lossCol7 -= gainRow4;
						gainRow4 = 0.0;
					}
					// Gain row 9 has by now been drawn on by columns 5, 4, 3, 6, 8, 10 and 9;
					// whatever is left of lossCol7 after it is dropped.
					if (gainRow9 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = lossCol7;
						gainRow9 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = gainRow9;
						lossCol7 -= gainRow9;
						gainRow9 = 0.0;
					}
				}
			}
			else
			{
				// Same nine passes as the other branch, with gain row 4 moved later. Column 5 here
				// visits rows 2, 8, 1, 7, 6, 4, 5, 9, so the gains at rows 2, 8, 1, 7 and 6 are
				// used before row 4 is touched. As in the other branch, none of column 5's steps
				// checks for loss left.
				if (lossCol5 > 0.0)
				{
					if (gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossCol5;
							gainRow2 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = gainRow2;
							lossCol5 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					// Gain row 8 comes second for column 5 here, as it does after row 4 in the
					// other branch.
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossCol5;
							gainRow8 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = gainRow8;
							lossCol5 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
							gainRow1 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = gainRow1;
							lossCol5 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
							gainRow7 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = gainRow7;
							lossCol5 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					// Gain row 6 is reached before row 4 in this branch, so it absorbs loss that
					// the other branch would take from row 4 first.
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
							gainRow6 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = gainRow6;
							lossCol5 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossCol5;
							gainRow4 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = gainRow4;
							lossCol5 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
							gainRow5 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = gainRow5;
							lossCol5 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					// Last gain for column 5 in this branch as well.
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol5)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossCol5;
							gainRow9 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = gainRow9;
							lossCol5 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Column 4 here visits rows 3, 8, 1, 7, 6, 4, 5, 9. The guards on rows 8, 7, 6 and
				// 9 work as in the other branch.
				if (lossCol4 > 0.0)
				{
					if (gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
							gainRow3 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = gainRow3;
							lossCol4 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = lossCol4;
							gainRow8 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = gainRow8;
							lossCol4 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
							gainRow1 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = gainRow1;
							lossCol4 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
							gainRow7 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = gainRow7;
							lossCol4 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
							gainRow6 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = gainRow6;
							lossCol4 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// Gain row 4 comes sixth here instead of second, so rows 3, 8, 1, 7 and 6 are
					// used up first.
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
							gainRow4 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = gainRow4;
							lossCol4 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
							gainRow5 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = gainRow5;
							lossCol4 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol4 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol4)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = lossCol4;
							gainRow9 -= lossCol4;
							lossCol4 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = gainRow9;
							lossCol4 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Column 3 here visits rows 3, 2, 8, 7, 6, 4, 5, 9. Rows 3, 2, 4 and 5 are
				// unguarded.
				if (lossCol3 > 0.0)
				{
					if (gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
							gainRow3 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = gainRow3;
							lossCol3 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					if (gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
							gainRow2 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = gainRow2;
							lossCol3 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = lossCol3;
							gainRow8 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = gainRow8;
							lossCol3 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
							gainRow7 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = gainRow7;
							lossCol3 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
							gainRow6 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = gainRow6;
							lossCol3 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// Gain row 4 again comes late, after every row from 6 to 8 that still has a
					// balance.
					if (gainRow4 > 0.0)
					{
						if (gainRow4 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
							gainRow4 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = gainRow4;
							lossCol3 -= gainRow4;
							gainRow4 = 0.0;
						}
					}
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
							gainRow5 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = gainRow5;
							lossCol3 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol3)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = lossCol3;
							gainRow9 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = gainRow9;
							lossCol3 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// From here on, the passes for columns 6, 8, 10, 9, 11 and 7 match the other
				// branch step for step. A change made to one copy must also be made to the other,
				// or the two option settings will give different results for these columns.
				if (lossCol6 > 0.0)
				{
					if (lossCol6 > 0.0 && gainRow3 > 0.0)
					{
						if (gainRow3 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
							gainRow3 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = gainRow3;
							lossCol6 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = lossCol6;
							gainRow8 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = gainRow8;
							lossCol6 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow2 > 0.0)
					{
						if (gainRow2 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
							gainRow2 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = gainRow2;
							lossCol6 -= gainRow2;
							gainRow2 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
							gainRow1 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = gainRow1;
							lossCol6 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
							gainRow7 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = gainRow7;
							lossCol6 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
							gainRow6 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = gainRow6;
							lossCol6 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
							gainRow5 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = gainRow5;
							lossCol6 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					if (lossCol6 > 0.0 && gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol6)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = lossCol6;
							gainRow9 -= lossCol6;
							lossCol6 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = gainRow9;
							lossCol6 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
				}
				// Same rule as the column 8 pass above: all three cells get either the absorbed
				// amount or 0.
				if (lossCol8 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = lossCol8;
							gainRow8 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = gainRow8;
							lossCol8 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
							gainRow7 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = gainRow7;
							lossCol8 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol8)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = lossCol8;
							gainRow9 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = gainRow9;
							lossCol8 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}
				// Column 10 pass, identical to the one in the other branch.
				if (lossCol10 > 0.0)
				{
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = lossCol10;
							gainRow7 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = gainRow7;
							lossCol10 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = lossCol10;
							gainRow6 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = gainRow6;
							lossCol10 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = lossCol10;
							gainRow9 -= lossCol10;
							lossCol10 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = gainRow9;
							lossCol10 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}
				// Column 9 pass; its row 6 cell feeds the last copy below.
				if (lossCol9 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = lossCol9;
							gainRow8 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = gainRow8;
							lossCol9 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
							gainRow6 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = gainRow6;
							lossCol9 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}
					if (gainRow9 > 0.0)
					{
						if (gainRow9 >= lossCol9)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = lossCol9;
							gainRow9 -= lossCol9;
							lossCol9 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = gainRow9;
							lossCol9 -= gainRow9;
							gainRow9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}
				// Column 11 pass, identical to the one in the other branch.
				if (lossCol11 > 0.0)
				{
					if (gainRow8 > 0.0)
					{
						if (gainRow8 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = lossCol11;
							gainRow8 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = gainRow8;
							lossCol11 -= gainRow8;
							gainRow8 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}
					if (gainRow7 > 0.0)
					{
						if (gainRow7 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = lossCol11;
							gainRow7 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = gainRow7;
							lossCol11 -= gainRow7;
							gainRow7 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol11)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = lossCol11;
							gainRow6 -= lossCol11;
							lossCol11 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = gainRow6;
							lossCol11 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}
				}
				// Column 7 pass with no guards, writing all eight of its cells, identical to the
				// one in the other branch.
				if (lossCol7 > 0.0)
				{
					if (gainRow3 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = lossCol7;
						gainRow3 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = gainRow3;
						lossCol7 -= gainRow3;
						gainRow3 = 0.0;
					}
					if (gainRow2 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = lossCol7;
						gainRow2 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = gainRow2;
						lossCol7 -= gainRow2;
						gainRow2 = 0.0;
					}
					if (gainRow8 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = lossCol7;
						gainRow8 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = gainRow8;
						lossCol7 -= gainRow8;
						gainRow8 = 0.0;
					}
					if (gainRow1 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = lossCol7;
						gainRow1 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = gainRow1;
						lossCol7 -= gainRow1;
						gainRow1 = 0.0;
					}
					if (gainRow7 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
						gainRow7 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = gainRow7;
						lossCol7 -= gainRow7;
						gainRow7 = 0.0;
					}
					if (gainRow6 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
						gainRow6 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = gainRow6;
						lossCol7 -= gainRow6;
						gainRow6 = 0.0;
					}
					if (gainRow4 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = lossCol7;
						gainRow4 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = gainRow4;
						lossCol7 -= gainRow4;
						gainRow4 = 0.0;
					}
					if (gainRow9 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = lossCol7;
						gainRow9 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = gainRow9;
						lossCol7 -= gainRow9;
						gainRow9 = 0.0;
					}
				}
			}
			// After either branch, rows 1 to 6 of column 9 are copied into rows 4 to 9 of column 1
			// of sprCurrYearSetoff_Sheet1, so the target row is the source row plus 3. Each value
			// also goes into one text box. Each cell is read twice through Val, once for the grid
			// and once for the text box.
			sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
			// The text box gets the same number as the grid cell, formatted by
			// Conversions.ToString, so the two agree after every run.
			txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
			sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
			sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
			txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value);
			// Source row 4 goes to target row 7 and to txtSTCGDTAARate.
			txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);
			txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
			sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value);
			// Last copy: cell [6, 9], which only the column 9 pass writes in this method, goes to
			// row 9 and to txtLTCGDTAARate.
			txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
		}
	}
}
