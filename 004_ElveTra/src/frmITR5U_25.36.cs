/*
 * Applies what was entered in the shared details grid back to the main schedule sheets when the
 * details panel's button is clicked. The handler hides the panel, runs the grid's change handler,
 * then branches on ITRDetailsTag, which picks the schedule the grid was opened for. Each branch
 * clears its own DataTable and refills it with one row per grid row, stamped with TPITRMod1's
 * assessee number and AY, the tag and an ITR type. Many branches also write a total into a fixed
 * cell of a schedule sheet and then call that sheet's change handler. A tag that matches no case
 * saves nothing.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5U_25 : Form
{
	/// <summary>
	/// Click handler for the details panel. It reads sprITRDetails_Sheet1 and txtITRDetails and
	/// writes into one DataTable and, depending on the tag, one schedule sheet.
	/// </summary>
	private void btnITRDetails_Click(object sender, EventArgs e)
	{
		grbITRDetails.Visible = false;
		// The grid's change handler is called directly with null sender and args before any case
		// reads the grid or txtITRDetails, so that handler must accept nulls.
		sprITRDetails_Change(null, null);
		// The tag decides both the target table and which sheet cell, if any, is updated. An
		// unrecognised tag falls through the switch, leaving every table and sheet as it was.
		switch (ITRDetailsTag)
		{
		case "LTCG_Improve":
		{
			// Arithmetic in this block is checked, so an int overflow in the index math would
			// throw OverflowException rather than wrap.
			checked
			{
				// Land-sheet columns from index 4 onward each stand for one item. Column c is
				// matched to detail rows whose first cell equals c - 3, so column 4 pairs with
				// rows numbered 1, column 5 with rows numbered 2, and so on.
				int lastCol = sprLTCGLand_Sheet1.ColumnCount - 1;
				for (int col = 4; col <= lastCol; col++)
				{
					// Both sums restart at zero for every sheet column, so each column only ever
					// gets the totals of its own matching detail rows.
					double dblCol2Sum = 0.0;
					double dblCol4Sum = 0.0;
					int lastRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
					for (int row = 0; row <= lastRow; row++)
					{
						// Late-bound VB equality between the cell's object value and the integer c
						// - 3, with binary text comparison, so a numeric or numeric-string cell
						// can match.
						if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, TextCompare: false))
						{
							// Val parses only a leading number, so "1,500" yields 1 and
							// non-numeric text yields 0. For example, rows [1, 500, _, 400] and
							// [1, 100, _, 50] give col-2 sum 600 and col-4 sum 450 for column 4.
							dblCol2Sum += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 1].Value));
							dblCol4Sum += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 3].Value));
						}
					}
					// Row 9 is written only when the texts in rows 16 and 17 of this column both
					// parse as dates. Otherwise the cell keeps its previous value. The
					// non-short-circuit & evaluates both IsDate calls.
					if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, col].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[17, col].Text))
					{
						// Picks the column-2 sum when the row-16 date is before the fixed cutoff
						// and the row-17 date is on or after it. Any other combination takes the
						// column-4 sum. With the sums above, the first case writes 600 and the
						// second writes 450 into row 9.
						if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, col].Text), Conversions.ToDate("23/07/2024")) < 0 & (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, col].Text), Conversions.ToDate("23/07/2024")) >= 0))
						{
							sprLTCGLand_Sheet1.Cells[9, col].Value = dblCol2Sum;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[9, col].Value = dblCol4Sum;
						}
					}
				}
				// Clearing before refilling makes the table mirror the grid exactly. Saving twice
				// replaces the rows rather than duplicating them.
				dtLTCG_Improve.Clear();
				// When the grid is empty this bound is -1, the loop body never runs and the table
				// stays empty.
				int lastDetailRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				for (int row = 0; row <= lastDetailRow; row++)
				{
					DataRow dataRow = dtLTCG_Improve.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = ITRDetailsTag;
					// The row-number and amount columns are stored as numbers via Val, while
					// column 3 keeps the cell's display text.
					dataRow["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 0].Value));
					dataRow["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 1].Value));
					dataRow["Col3"] = sprITRDetails_Sheet1.Cells[row, 2].Text;
					dataRow["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 3].Value));
					dataRow["ITRType"] = "ITR-3";
					dtLTCG_Improve.Rows.Add(dataRow);
				}
				// The land sheet's change handler runs only after both the row-9 values and the
				// table are in place, so it sees the updated data.
				sprLTCGLand_Change(null, null);
				return;
			}
		}
		case "LTCG_Land":
		{
			// Nine grid columns are copied as raw text. This case writes no sheet cell and calls
			// no change handler.
			dtLTCG_Land.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			// i is a class-level field, not a local, so after the loop it keeps the value lastRow
			// + 1 for any later code that reads it.
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtLTCG_Land.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				dataRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				dataRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				dataRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				dataRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				dataRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				dataRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				dataRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				dataRow["ITRType"] = "ITR-5";
				dtLTCG_Land.Rows.Add(dataRow);
			}
			return;
		}
		case "LTCG_9dDed":
		{
			// The panel's total text box, parsed with Val (empty or non-numeric text gives 0),
			// goes into row 92, column 4 of the LTCG sheet before the table is rebuilt.
			sprLTCG_Sheet1.Cells[92, 4].Value = Conversion.Val(txtITRDetails.Text);
			dtLTCG_9dDed.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtLTCG_9dDed.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtLTCG_9dDed.Rows.Add(dataRow);
			}
			sprLTCG_Change(null, null);
			return;
		}
		case "LTCG_DeemedInc":
		{
			// Same pattern as the 9dDed case, with the total landing in row 111, column 4. No
			// change handler is called for this case.
			sprLTCG_Sheet1.Cells[111, 4].Value = Conversion.Val(txtITRDetails.Text);
			dtLTCG_DeemedInc.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtLTCG_DeemedInc.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				// Columns 3 to 5 are saved as numbers read from the cells' values. Columns 1, 2
				// and 6 are saved as display text.
				dataRow["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
				dataRow["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
				dataRow["Col5"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 4].Value));
				dataRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				dataRow["ITRType"] = "ITR-5";
				dtLTCG_DeemedInc.Rows.Add(dataRow);
			}
			return;
		}
		case "LTCG_LandDed":
		{
			checked
			{
				// Per-column totals of detail column 2 go into row 13 of the land sheet, using the
				// same c - 3 row matching as the improvement case.
				int lastCol = sprLTCGLand_Sheet1.ColumnCount - 1;
				for (int col = 4; col <= lastCol; col++)
				{
					// A fresh ButtonCellType per sheet column keeps each cell's button caption
					// independent. Sharing one instance would let a later column's caption
					// overwrite earlier ones.
					ButtonCellType buttonCellType = new ButtonCellType();
					double dblTotal = 0.0;
					int lastRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
					for (int row = 0; row <= lastRow; row++)
					{
						if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, col - 3, TextCompare: false))
						{
							dblTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 2].Value));
						}
					}
					// A zero total turns the cell into a button captioned "Details" with value 0.
					// A non-zero total, say 2500, becomes both the caption "2500" and the value
					// 2500, so the amount is visible on the button itself.
					if (dblTotal == 0.0)
					{
						buttonCellType.Text = "Details";
						sprLTCGLand_Sheet1.Cells[13, col].CellType = buttonCellType;
						sprLTCGLand_Sheet1.Cells[13, col].Value = 0;
					}
					else
					{
						buttonCellType.Text = Conversions.ToString(dblTotal);
						sprLTCGLand_Sheet1.Cells[13, col].CellType = buttonCellType;
						sprLTCGLand_Sheet1.Cells[13, col].Value = dblTotal;
					}
				}
				dtLTCG_LandDed.Clear();
				int lastDetailRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= lastDetailRow; i++)
				{
					DataRow dataRow = dtLTCG_LandDed.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = ITRDetailsTag;
					dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
					dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
					dataRow["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
					dataRow["ITRType"] = "ITR-5";
					dtLTCG_LandDed.Rows.Add(dataRow);
				}
				// Runs after row 13 and the table are updated, so the land sheet's change logic
				// sees the new deduction totals.
				sprLTCGLand_Change(null, null);
				return;
			}
		}
		case "LTCG_2a":
		{
			// Cell [1,4] of the LTCG sheet gets the larger of the first detail row's two values.
			// For 300 and 450 it writes 450. On a tie the second value is written. IIf evaluates
			// both branches before choosing.
			sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
			dtLTCG_2a.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtLTCG_2a.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				// Every table row and both fields take their values from detail row 0, not row i.
				// The fields dblLTCGFMV11UAE2 and dblLTCGFMV11UAE3 end up holding the first row's
				// two values.
				dataRow["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
				dblLTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
				dataRow["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
				dblLTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
				dataRow["ITRType"] = "ITR-5";
				dtLTCG_2a.Rows.Add(dataRow);
			}
			sprLTCG_Change(null, null);
			return;
		}
		case "STCG_2a":
		{
			// Same max-of-two rule as the LTCG case, written to cell [1,4] of the STCG sheet.
			sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
			dtSTCG_2a.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtSTCG_2a.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
				// The STCG counterparts dblSTCGFMV11UAE2 and dblSTCGFMV11UAE3 are set from row 0
				// in the same way.
				dblSTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
				dataRow["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
				dblSTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
				dataRow["ITRType"] = "ITR-5";
				dtSTCG_2a.Rows.Add(dataRow);
			}
			sprSTCG_Change(null, null);
			return;
		}
		case "STCG_DeemedCG":
		{
			// Cell [53,4] of the STCG sheet becomes a button whose caption is "Details" when the
			// text box total parses to 0, or the total otherwise. The value follows the same rule.
			ButtonCellType buttonCellType = new ButtonCellType();
			if (Conversion.Val(txtITRDetails.Text) == 0.0)
			{
				buttonCellType.Text = "Details";
				sprSTCG_Sheet1.Cells[53, 4].CellType = buttonCellType;
				sprSTCG_Sheet1.Cells[53, 4].Value = 0;
			}
			else
			{
				buttonCellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
				sprSTCG_Sheet1.Cells[53, 4].CellType = buttonCellType;
				sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtITRDetails.Text);
			}
			dtSTCG_DeemedCG.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtSTCG_DeemedCG.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				dataRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				dataRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
				dataRow["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
				dataRow["ITRType"] = "ITR-5";
				dtSTCG_DeemedCG.Rows.Add(dataRow);
			}
			// This case and 6FDed refresh no sheet through a change handler after saving.
			return;
		}
		case "STCG_6FDed":
		{
			// Same button pattern as DeemedCG, applied to cell [50,4] of the STCG sheet.
			ButtonCellType buttonCellType = new ButtonCellType();
			if (Conversion.Val(txtITRDetails.Text) == 0.0)
			{
				buttonCellType.Text = "Details";
				sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType;
				sprSTCG_Sheet1.Cells[50, 4].Value = 0;
			}
			else
			{
				buttonCellType.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
				sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType;
				sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
			}
			dtSTCG_6FDed.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtSTCG_6FDed.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtSTCG_6FDed.Rows.Add(dataRow);
			}
			return;
		}
		case "STCG_Land":
		{
			// Mirrors the LTCG_Land case: nine text columns copied into dtSTCG_Land with no sheet
			// update.
			dtSTCG_Land.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtSTCG_Land.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				dataRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				dataRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				dataRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				dataRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				dataRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				dataRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				dataRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				dataRow["ITRType"] = "ITR-5";
				dtSTCG_Land.Rows.Add(dataRow);
			}
			return;
		}
		case "STCG_LandDed":
		{
			checked
			{
				// Per-column deduction totals for the short-term land sheet go into row 12 rather
				// than row 13.
				int lastCol = sprSTCGLand_Sheet1.ColumnCount - 1;
				for (int col = 4; col <= lastCol; col++)
				{
					ButtonCellType buttonCellType = new ButtonCellType();
					double dblTotal = 0.0;
					int lastRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
					for (int row = 0; row <= lastRow; row++)
					{
						// Here the row number is compared numerically via Val, so a cell holding
						// "1", 1 or 1.0 all match sheet column 4.
						if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 0].Value)) == col - 3)
						{
							dblTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[row, 2].Value));
						}
					}
					if (dblTotal == 0.0)
					{
						buttonCellType.Text = "Details";
						sprSTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
						sprSTCGLand_Sheet1.Cells[12, col].Value = 0;
					}
					else
					{
						buttonCellType.Text = Conversions.ToString(dblTotal);
						sprSTCGLand_Sheet1.Cells[12, col].CellType = buttonCellType;
						sprSTCGLand_Sheet1.Cells[12, col].Value = dblTotal;
					}
				}
				dtSTCG_LandDed.Clear();
				int lastDetailRow = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
				for (i = 0; i <= lastDetailRow; i++)
				{
					DataRow dataRow = dtSTCG_LandDed.NewRow();
					dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dataRow["AY"] = TPITRMod1.strAY;
					dataRow["Description"] = ITRDetailsTag;
					// Column 1 is stored as a number here, unlike the long-term deduction case,
					// which keeps it as text.
					dataRow["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 0].Value));
					dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
					dataRow["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
					dataRow["ITRType"] = "ITR-5";
					dtSTCG_LandDed.Rows.Add(dataRow);
				}
				sprSTCGLand_Change(null, null);
				return;
			}
		}
		case "PL_TR_OOR":
		{
			// The total goes to row 4, column 6 of the trading sheet, and the trading sheet's
			// change handler runs after the table is rebuilt.
			sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_TR_OOR.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_TR_OOR.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_TR_OOR.Rows.Add(dataRow);
			}
			sprTrading_Change(null, null);
			return;
		}
		case "PL_TR_ODE":
		{
			// Same as PL_TR_OOR but targets row 25, column 6 of the trading sheet.
			sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_TR_ODE.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_TR_ODE.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_TR_ODE.Rows.Add(dataRow);
			}
			sprTrading_Change(null, null);
			return;
		}
		case "PL_AOI":
		{
			// This case and PL_OthEx, PL_BadD and PL_OthBadD write the text box total into column
			// 6 of the P&L sheet (rows 12, 83, 84 and 85 respectively), then call its change
			// handler.
			sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_AOI.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_AOI.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_AOI.Rows.Add(dataRow);
			}
			sprPLAccount_Change(null, null);
			return;
		}
		case "PL_OthEx":
		{
			sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_OthEx.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_OthEx.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_OthEx.Rows.Add(dataRow);
			}
			sprPLAccount_Change(null, null);
			return;
		}
		case "PL_BadD":
		{
			sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_BadD.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_BadD.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_BadD.Rows.Add(dataRow);
			}
			sprPLAccount_Change(null, null);
			return;
		}
		case "PL_OthBadD":
		{
			sprPLAccount_Sheet1.Cells[85, 6].Value = Conversion.Val(txtITRDetails.Text);
			dtPL_OthBadD.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_OthBadD.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				dataRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				dataRow["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
				dataRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				dataRow["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
				dataRow["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
				dataRow["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
				dataRow["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
				// Only the tenth column is converted with Val. The first nine are kept as display
				// text.
				dataRow["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
				dataRow["ITRType"] = "ITR-5";
				dtPL_OthBadD.Rows.Add(dataRow);
			}
			sprPLAccount_Change(null, null);
			return;
		}
		case "PL_44AE":
		{
			// The stored amount is the details total minus the partner salary/remuneration box,
			// both parsed with Val. For example, 100000 and 30000 write 70000, and an empty second
			// box subtracts 0.
			sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(txtITRDetails.Text) - Conversion.Val(txtSalRemrtnToPartnerFirm.Text);
			dtPL_44AE.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtPL_44AE.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
				dataRow["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
				dataRow["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
				dataRow["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
				dataRow["ITRType"] = "ITR-5";
				dtPL_44AE.Rows.Add(dataRow);
			}
			sprPLAccount_Change(null, null);
			return;
		}
		case "BP_Exempt":
		{
			// The total lands in row 32, column 5 of Schedule BP, and that sheet's change handler
			// runs once the table is rebuilt.
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(txtITRDetails.Text);
			dtBP_Exempt.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtBP_Exempt.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtBP_Exempt.Rows.Add(dataRow);
			}
			sprSchBP_Change(null, null);
			return;
		}
		case "BP_IncCredited":
		{
			// Unlocks the detail grid's first column before saving. The setting stays on the
			// sheet, so the column remains editable the next time the grid is shown.
			sprITRDetails_Sheet1.Columns[0].Locked = false;
			// The total goes to row 6, column 5 of Schedule BP, followed by the same table rebuild
			// and change-handler call as BP_Exempt.
			sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
			dtBP_IncCredited.Clear();
			int lastRow = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= lastRow; i = checked(i + 1))
			{
				DataRow dataRow = dtBP_IncCredited.NewRow();
				dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dataRow["AY"] = TPITRMod1.strAY;
				dataRow["Description"] = ITRDetailsTag;
				dataRow["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
				dataRow["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
				dataRow["ITRType"] = "ITR-5";
				dtBP_IncCredited.Rows.Add(dataRow);
			}
			sprSchBP_Change(null, null);
			return;
		}
		}
	}
}
