/*
 * Recalculates and tidies data-entry grids on a partial form. One routine reads loss amounts from
 * row 0 of the set-off grid and applies them, in a fixed order, against gain amounts held in
 * column 10. It writes each set-off amount into the grid, then copies two column-10 values to the
 * current-year grid and to text boxes. Advance handlers add a row when the user moves forward past
 * the end of a grid. Change handlers recompute derived cells and column totals into text boxes.
 * Combo, key and mouse handlers split "code - description" entries into two cells and record the
 * last clicked grid in TPITRMod1.activeSpread.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		/// <summary>
		/// Applies the column 3, 5, 7 and 8 losses against the gains in rows 1, 3, 5 and 6 of
		/// column 10. Each gain is a local that shrinks as losses use it, so an earlier column's
		/// set-off leaves less gain for the columns handled after it.
		/// </summary>
		private void CGSetOff21062023()
		{
			// Running balances: each gain is reduced and each loss is consumed as set-offs are
			// made, and none of them is written back to its source cell.
			double gainRow1 = 0.0;
			double gainRow3 = 0.0;
			double lossCol3 = 0.0;
			double gainRow5 = 0.0;
			double gainRow6 = 0.0;
			double lossCol5 = 0.0;
			double lossCol7 = 0.0;
			double lossCol8 = 0.0;
			// Blanks rows 1 to 7 of the result columns before recomputing, so a set-off from an
			// earlier run does not stay in place when its loss or gain has since dropped. Row 0
			// holds the loss inputs and is left as it is.
			checked
			{
				int row = 1;
				do
				{
					sprCGSetOffLOsses.Sheets[0].Cells[row, 3].Text = "";
					sprCGSetOffLOsses.Sheets[0].Cells[row, 4].Text = "";
					sprCGSetOffLOsses.Sheets[0].Cells[row, 5].Text = "";
					sprCGSetOffLOsses.Sheets[0].Cells[row, 7].Text = "";
					sprCGSetOffLOsses.Sheets[0].Cells[row, 8].Text = "";
					row = row + 1;
				}
				while (row <= 7);
			}
			// Conversion.Val treats an empty or non-numeric cell as 0, so a missing loss simply
			// skips its block below.
			lossCol3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 3].Value));
			checked
			{
				Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 4].Value));
				lossCol5 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 5].Value));
				Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 6].Value));
				lossCol7 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 7].Value));
				lossCol8 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[0, 8].Value));
				gainRow1 = Conversions.ToDouble(sprCGSetOffLOsses.Sheets[0].Cells[1, 10].Value);
				gainRow3 = Conversions.ToDouble(sprCGSetOffLOsses.Sheets[0].Cells[3, 10].Value);
				gainRow5 = Conversions.ToDouble(sprCGSetOffLOsses.Sheets[0].Cells[5, 10].Value);
				gainRow6 = Conversions.ToDouble(sprCGSetOffLOsses.Sheets[0].Cells[6, 10].Value);
				// The column 3 loss is set off against row 3 first, then row 6, then row 5. For
				// example, with a loss of 100 and gains of 60, 30 and 50, the code writes 60 to
				// [3,3], 30 to [6,3] and 10 to [5,3]. That leaves 40 of the row 5 gain for the
				// later columns.
				if (lossCol3 > 0.0)
				{
					if (gainRow3 > 0.0)
					{
						// When the gain covers the whole loss, the cell receives the loss and the
						// gain keeps the remainder. Otherwise the cell receives the whole gain and
						// the loss carries forward to the next row.
						if (gainRow3 >= lossCol3)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[3, 3].Value = lossCol3;
							gainRow3 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[3, 3].Value = gainRow3;
							lossCol3 -= gainRow3;
							gainRow3 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol3)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 3].Value = lossCol3;
							gainRow6 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 3].Value = gainRow6;
							lossCol3 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					if (lossCol3 > 0.0 && gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol3)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 3].Value = lossCol3;
							gainRow5 -= lossCol3;
							lossCol3 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 3].Value = gainRow5;
							lossCol3 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
				}
				// The column 5 loss is set off against row 6 first, then row 1, then row 5. These
				// use whatever gains the column 3 step left.
				if (lossCol5 > 0.0)
				{
					if (lossCol5 > 0.0 && gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol5)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 5].Value = lossCol5;
							gainRow6 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 5].Value = gainRow6;
							lossCol5 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					// This test does not check the remaining loss. If row 6 has already absorbed
					// the loss and row 1 still has a gain, the code writes 0 to [1,5].
					if (gainRow1 > 0.0)
					{
						if (gainRow1 >= lossCol5)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[1, 5].Value = lossCol5;
							gainRow1 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[1, 5].Value = gainRow1;
							lossCol5 -= gainRow1;
							gainRow1 = 0.0;
						}
					}
					if (lossCol5 > 0.0 && gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol5)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 5].Value = lossCol5;
							gainRow5 -= lossCol5;
							lossCol5 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 5].Value = gainRow5;
							lossCol5 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
				}
				// The column 7 loss is set off against row 6 only. When no row 6 gain remains, the
				// code writes an explicit 0 to [6,7] rather than leaving the cell blank.
				if (lossCol7 > 0.0)
				{
					if (gainRow6 > 0.0)
					{
						if (gainRow6 >= lossCol7)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 7].Value = lossCol7;
							gainRow6 -= lossCol7;
							lossCol7 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[6, 7].Value = gainRow6;
							lossCol7 -= gainRow6;
							gainRow6 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses.Sheets[0].Cells[6, 7].Value = 0;
					}
				}
				// The column 8 loss is set off against row 5 only, with the same explicit 0 when
				// no row 5 gain remains.
				if (lossCol8 > 0.0)
				{
					if (gainRow5 > 0.0)
					{
						if (gainRow5 >= lossCol8)
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 8].Value = lossCol8;
							gainRow5 -= lossCol8;
							lossCol8 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses.Sheets[0].Cells[5, 8].Value = gainRow5;
							lossCol8 -= gainRow5;
							gainRow5 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses.Sheets[0].Cells[5, 8].Value = 0;
					}
				}
				// These copy the grid's own column 10 values for rows 2 and 3, not the reduced
				// local gains. Each value goes both to the current-year grid and to a text box.
				sprCurrYearSetoff.Sheets[0].Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[2, 10].Value));
				txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[2, 10].Value)));
				sprCurrYearSetoff.Sheets[0].Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[3, 10].Value));
				txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses.Sheets[0].Cells[3, 10].Value)));
			}
		}

		/// <summary>
		/// Fires when the user moves past the last cell. A forward move adds one row so entry can
		/// continue, and the checked block makes an overflowing row count throw instead of
		/// wrapping.
		/// </summary>
		private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprSchUD.Sheets[0].RowCount++;
				}
			}
		}

		private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprSch10AA.Sheets[0].RowCount++;
				}
			}
		}

		/// <summary>
		/// Rebuilds the derived columns and the seven totals whenever a cell changes.
		/// </summary>
		private void sprSchUD_Change(object sender, ChangeEventArgs e)
		{
			// The totals start at 0 because the loop below adds each row onto the current text box
			// value.
			txtUD1.Text = Conversions.ToString(0);
			txtUD2.Text = Conversions.ToString(0);
			txtUD3.Text = Conversions.ToString(0);
			txtUD4.Text = Conversions.ToString(0);
			txtUD5.Text = Conversions.ToString(0);
			txtUD6.Text = Conversions.ToString(0);
			txtUD7.Text = Conversions.ToString(0);
			checked
			{
				// NonEmptyRowCount is 0 on an empty sheet, so lastRow becomes -1 and neither loop
				// runs. The totals then stay at 0.
				int lastRow = sprSchUD.Sheets[0].NonEmptyRowCount - 1;
				// Derived values start at row 1, so row 0 is never overwritten. Column 4 = column
				// 1 − column 2 − column 3, for example 1000 − 200 − 100 = 700, and column 7 =
				// column 5 − column 6.
				for (int row = 1; row <= lastRow; row++)
				{
					sprSchUD.Sheets[0].Cells[row, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 3].Value));
					sprSchUD.Sheets[0].Cells[row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 6].Value));
				}
				int lastTotalRow = sprSchUD.Sheets[0].NonEmptyRowCount - 1;
				// Unlike the loop above, totals include row 0. The text boxes do not follow column
				// order: txtUD7 sums column 2, txtUD2 sums column 3, and so on down to txtUD6,
				// which sums column 7.
				for (int row = 0; row <= lastTotalRow; row++)
				{
					txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 1].Value)));
					txtUD7.Text = Conversions.ToString(Conversion.Val(txtUD7.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 2].Value)));
					txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 3].Value)));
					txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 4].Value)));
					txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 5].Value)));
					txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 6].Value)));
					txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD.Sheets[0].Cells[row, 7].Value)));
				}
				// Runs only after all totals are updated, so that handler sees the new text box
				// values. Both its sender and event arguments are passed as null.
				sprBfCfLosses_Change(null, null);
			}
		}

		/// <summary>
		/// Sums column 1 of every row up to the last non-empty one into txtTotalSch10AA. The sum
		/// restarts from 0 on each change.
		/// </summary>
		private void sprSch10AA_Change(object sender, ChangeEventArgs e)
		{
			txtTotalSch10AA.Text = Conversions.ToString(0);
			checked
			{
				int lastRow = sprSch10AA.Sheets[0].NonEmptyRowCount - 1;
				for (int row = 0; row <= lastRow; row++)
				{
					txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch10AA.Sheets[0].Cells[row, 1].Value)));
				}
			}
		}

		/// <summary>
		/// Like the other Advance handlers, this grows its grid by one row when the user moves
		/// forward past its end.
		/// </summary>
		private void spr80GA_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GA.Sheets[0].RowCount++;
				}
			}
		}

		private void spr80GB_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GB.Sheets[0].RowCount++;
				}
			}
		}

		private void spr80GC_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GC.Sheets[0].RowCount++;
				}
			}
		}

		private void spr80GD_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					spr80GD.Sheets[0].RowCount++;
				}
			}
		}

		private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprAdvanceTax.Sheets[0].RowCount++;
				}
			}
		}

		/// <summary>
		/// Totals column 4 into txtTotalAdvanceTax. The box is first set to an empty string, which
		/// Val reads as 0.
		/// </summary>
		private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
		{
			txtTotalAdvanceTax.Text = "";
			checked
			{
				int lastRow = sprAdvanceTax.Sheets[0].NonEmptyRowCount - 1;
				for (int row = 0; row <= lastRow; row++)
				{
					txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax.Sheets[0].Cells[row, 4].Value)));
				}
				// Runs only while blnAutoCalculate is set. It splits the same column 4 amounts
				// into two boxes by the text in column 0.
				if (blnAutoCalculate)
				{
					txtAdvTaxPaid.Text = Conversions.ToString(0);
					txtSATaxPaid.Text = Conversions.ToString(0);
					int lastPaidRow = sprAdvanceTax.Sheets[0].NonEmptyRowCount - 1;
					for (int row = 0; row <= lastPaidRow; row++)
					{
						// The comparison is exact and case-sensitive. Any other column 0 text,
						// including a blank, adds the row to txtSATaxPaid instead.
						if (Operators.CompareString(sprAdvanceTax.Sheets[0].Cells[row, 0].Text, "Advance Tax", TextCompare: false) == 0)
						{
							txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax.Sheets[0].Cells[row, 4].Value)));
						}
						else
						{
							txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax.Sheets[0].Cells[row, 4].Value)));
						}
					}
				}
			}
		}

		private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
		{
			checked
			{
				if (e.AdvanceNext)
				{
					sprITR2SchdTR.Sheets[0].RowCount++;
				}
			}
		}

		/// <summary>
		/// Public, unlike its sibling handlers. It recomputes four totals from every row up to the
		/// last non-empty one.
		/// </summary>
		public void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
		{
			txtTotTaxOnFSI.Text = Conversions.ToString(0);
			txtTxReliefUS90A.Text = Conversions.ToString(0);
			txtTotIncDTAAppl.Text = Conversions.ToString(0);
			txtTotIncDTANotAppl.Text = Conversions.ToString(0);
			checked
			{
				int lastRow = sprITR2SchdTR.Sheets[0].NonEmptyRowCount - 1;
				for (int row = 0; row <= lastRow; row++)
				{
					// Operators.AddObject adds the raw cell value to the running double, so the
					// result follows the VB runtime's rules for adding an object to a number.
					txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR.Sheets[0].Cells[row, 3].Value));
					txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR.Sheets[0].Cells[row, 4].Value));
					// Column 4 is added to one of two totals by the column 5 code. Rows with "90"
					// or "90A" go to one total, rows with "91" go to the other, and a row with any
					// other code goes to neither.
					if (Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "90", TextCompare: false) == 0 | Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "90A", TextCompare: false) == 0)
					{
						txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR.Sheets[0].Cells[row, 4].Value)));
					}
					else if (Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "91", TextCompare: false) == 0)
					{
						txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR.Sheets[0].Cells[row, 4].Value)));
					}
				}
			}
		}

		/// <summary>
		/// After a combo choice, text such as "A - B" is split at its hyphens. The trimmed first
		/// part stays in column 0 and the trimmed second part goes to column 1, so "X - Y - Z"
		/// gives "X" and "Y" and drops "Z". Text without a hyphen is left unchanged.
		/// </summary>
		private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			// Checking for a hyphen first guarantees that Split returns at least two parts, so
			// index 1 exists.
			if (sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text;
				sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Applies the same split to the active row on each key press, whatever column is active.
		/// </summary>
		private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Runs on each key release for the active row, again without checking the active column.
		/// </summary>
		private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Records this grid as the last one clicked, in the shared static field
		/// TPITRMod1.activeSpread.
		/// </summary>
		private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdTR;
		}

		/// <summary>
		/// Applies the same column 0/column 1 split after a combo choice in this grid.
		/// </summary>
		private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdFSI.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchdFSI.Sheets[0].Cells[e.Row, 0].Text;
				sprITR2SchdFSI.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdFSI.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprFrnCompImmediatePrntCompDtls_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprFrnCompImmediatePrntCompDtls;
		}

		private void sprFrnCompUltimatePrntCompDtls_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprFrnCompUltimatePrntCompDtls;
		}

		/// <summary>
		/// This grid's key handlers act only when column 0 is the active column.
		/// </summary>
		private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
		{
			if (sprITR2SchdFSI.Sheets[0].ActiveColumnIndex == 0)
			{
				string text = "";
				if (sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
				{
					text = sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text;
					sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
					sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
				}
			}
		}

		private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
		{
			if (sprITR2SchdFSI.Sheets[0].ActiveColumnIndex == 0)
			{
				string text = "";
				if (sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
				{
					text = sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text;
					sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
					sprITR2SchdFSI.Sheets[0].Cells[sprITR2SchdFSI.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
				}
			}
		}

		private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		/// <summary>
		/// After the split, focus moves to column 2 of the same row, even when the chosen text had
		/// no hyphen.
		/// </summary>
		private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAB.Sheets[0].SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Applies the same split to the active row of this grid on each key press.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Records this grid as the last one clicked.
		/// </summary>
		private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAB;
		}
	}
}
