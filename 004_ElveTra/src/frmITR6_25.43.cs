/*
 * Handles spreadsheet-grid events for a form that edits return schedules, and allocates losses
 * against gains in a set-off grid. Advance handlers append a row when the user moves past the end
 * of a grid. Change handlers rebuild derived cells and text-box totals from zero on every edit;
 * most cells are read through Conversion.Val, so blank or non-numeric cells count as 0.
 * ComboCloseUp and key handlers split a "code - text" entry across the first two cells of a row.
 * MouseDown handlers record the clicked grid in TPITRMod1.activeSpread.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
	/// <summary>
	/// Reads loss amounts from row 0 (columns 3, 5, 7, 8) and gain amounts from column 10 (rows 1,
	/// 3, 5, 6), then offsets each loss against gains in a fixed order. Each offset writes the
	/// absorbed amount into cell [gain row, loss column]. Example: loss column 3 = 1000 with gains
	/// row 3 = 600, row 6 = 300, row 5 = 500 gives [3,3] = 600, [6,3] = 300, [5,3] = 100, and
	/// leaves 400 of row 5's gain for later columns.
	/// </summary>
	private void CGSetOff21062023()
	{
		// The gain locals are running remainders: each offset reduces them, so a later loss column
		// sees only what earlier columns left, and changing the block order changes the result.
		double stcg15Gain = 0.0;
		double stcgAppRateGain = 0.0;
		double ltcg15Gain = 0.0;
		double ltcg20Gain = 0.0;
		double lossCol3 = 0.0;
		double lossCol5 = 0.0;
		double lossCol7 = 0.0;
		double lossCol8 = 0.0;
		int row = 1;
		// Clears rows 1 to 7 of the output columns so allocations from an earlier run do not
		// linger; row 0 (inputs) and column 10 (gains) are not cleared.
		do
		{
			sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
			sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
			sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
			sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
			sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
			checked
			{
				row++;
			}
		}
		while (row <= 7);
		lossCol3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
		_ = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
		lossCol5 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
		_ = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
		lossCol7 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
		lossCol8 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
		stcg15Gain = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
		stcgAppRateGain = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
		ltcg15Gain = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
		ltcg20Gain = Conversions.ToDouble(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
		// Column 3 loss goes to row 3 first, then row 6, then row 5; each step takes the smaller
		// of gain and remaining loss and subtracts it from both.
		if (lossCol3 > 0.0)
		{
			if (stcgAppRateGain > 0.0)
			{
				if (stcgAppRateGain >= lossCol3)
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
					stcgAppRateGain -= lossCol3;
					lossCol3 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcgAppRateGain;
					lossCol3 -= stcgAppRateGain;
					stcgAppRateGain = 0.0;
				}
			}
			if (lossCol3 > 0.0 && ltcg20Gain > 0.0)
			{
				if (ltcg20Gain >= lossCol3)
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
					ltcg20Gain -= lossCol3;
					lossCol3 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg20Gain;
					lossCol3 -= ltcg20Gain;
					ltcg20Gain = 0.0;
				}
			}
			if (lossCol3 > 0.0 && ltcg15Gain > 0.0)
			{
				if (ltcg15Gain >= lossCol3)
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
					ltcg15Gain -= lossCol3;
					lossCol3 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = ltcg15Gain;
					lossCol3 -= ltcg15Gain;
					ltcg15Gain = 0.0;
				}
			}
		}
		// Column 5 loss goes to row 6, then row 1, then row 5.
		if (lossCol5 > 0.0)
		{
			if (lossCol5 > 0.0 && ltcg20Gain > 0.0)
			{
				if (ltcg20Gain >= lossCol5)
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
					ltcg20Gain -= lossCol5;
					lossCol5 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg20Gain;
					lossCol5 -= ltcg20Gain;
					ltcg20Gain = 0.0;
				}
			}
			// Unlike the other steps, this one does not check that loss remains. If row 6 absorbed
			// the whole loss, it still writes 0 into [1,5] and leaves the row 1 gain unchanged.
			if (stcg15Gain > 0.0)
			{
				if (stcg15Gain >= lossCol5)
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
					stcg15Gain -= lossCol5;
					lossCol5 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg15Gain;
					lossCol5 -= stcg15Gain;
					stcg15Gain = 0.0;
				}
			}
			if (lossCol5 > 0.0 && ltcg15Gain > 0.0)
			{
				if (ltcg15Gain >= lossCol5)
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
					ltcg15Gain -= lossCol5;
					lossCol5 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = ltcg15Gain;
					lossCol5 -= ltcg15Gain;
					ltcg15Gain = 0.0;
				}
			}
		}
		// Column 7 loss is offset only against row 6; with no row 6 gain left, an explicit 0 is
		// written.
		if (lossCol7 > 0.0)
		{
			if (ltcg20Gain > 0.0)
			{
				if (ltcg20Gain >= lossCol7)
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
					ltcg20Gain -= lossCol7;
					lossCol7 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg20Gain;
					lossCol7 -= ltcg20Gain;
					ltcg20Gain = 0.0;
				}
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
			}
		}
		// Column 8 loss is offset only against row 5, with the same explicit 0 when no row 5 gain
		// remains.
		if (lossCol8 > 0.0)
		{
			if (ltcg15Gain > 0.0)
			{
				if (ltcg15Gain >= lossCol8)
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
					ltcg15Gain -= lossCol8;
					lossCol8 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = ltcg15Gain;
					lossCol8 -= ltcg15Gain;
					ltcg15Gain = 0.0;
				}
			}
			else
			{
				sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
			}
		}
		// Re-reads column 10 from the grid instead of using the reduced locals, so these targets
		// receive the gains as entered, before set-off. Row 2 is copied although the set-off never
		// touches it.
		sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
		txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
		sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
		txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
		sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
		txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
		sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
		txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
		sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
		txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
	}

	/// <summary>
	/// Fires when the user advances out of the grid; appending a row only on forward movement lets
	/// entry continue past the last row.
	/// </summary>
	private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = sprSchUD_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	/// <summary>
	/// Same forward-advance row append as the other Advance handlers.
	/// </summary>
	private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = sprSch10AA_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	/// <summary>
	/// Recomputes the per-row differences, column 4 = 1 - 2 - 3 and column 7 = 5 - 6 (e.g. 1000,
	/// 200, 300 gives 500), then totals columns 1 to 7 into the seven text boxes.
	/// </summary>
	private void sprSchUD_Change(object sender, ChangeEventArgs e)
	{
		txtUD1.Text = Conversions.ToString(0);
		txtUD2.Text = Conversions.ToString(0);
		txtUD3.Text = Conversions.ToString(0);
		txtUD4.Text = Conversions.ToString(0);
		txtUD5.Text = Conversions.ToString(0);
		txtUD6.Text = Conversions.ToString(0);
		txtUD7.Text = Conversions.ToString(0);
		// NonEmptyRowCount - 1 is used as the last row index; on an empty sheet it is -1 and the
		// loop body never runs.
		int lastRow = checked(sprSchUD_Sheet1.NonEmptyRowCount - 1);
		// Differences start at row 1, so row 0 is never recomputed, but the totals loop below
		// starts at row 0 and includes it.
		int row = 1;
		while (true)
		{
			if (row <= lastRow)
			{
				sprSchUD_Sheet1.Cells[row, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, 3].Value));
				sprSchUD_Sheet1.Cells[row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[row, 6].Value));
				row = checked(row + 1);
				continue;
			}
			break;
		}
		// The bound is read again after the derived cells above have been written.
		lastRow = checked(sprSchUD_Sheet1.NonEmptyRowCount - 1);
		int totalRow = 0;
		while (true)
		{
			if (totalRow <= lastRow)
			{
				// The box-to-column mapping is not in order: column 2 feeds txtUD7, and columns 3
				// to 7 feed txtUD2 to txtUD6.
				txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 1].Value)));
				txtUD7.Text = Conversions.ToString(Conversion.Val(txtUD7.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 2].Value)));
				txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 3].Value)));
				txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 4].Value)));
				txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 5].Value)));
				txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 6].Value)));
				txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[totalRow, 7].Value)));
				totalRow = checked(totalRow + 1);
				continue;
			}
			break;
		}
		// Passes null sender and arguments, so that handler must not dereference them when called
		// from here.
		sprBfCfLosses_Change(null, null);
	}

	/// <summary>
	/// Each text box serves as its own accumulator: every row parses the box's current text with
	/// Val, adds the cell, and writes the sum back.
	/// </summary>
	private void sprSch10AA_Change(object sender, ChangeEventArgs e)
	{
		txtTotalSch10AA.Text = Conversions.ToString(0);
		int lastRow = checked(sprSch10AA_Sheet1.NonEmptyRowCount - 1);
		int row = 0;
		while (true)
		{
			if (row <= lastRow)
			{
				txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch10AA_Sheet1.Cells[row, 1].Value)));
				row = checked(row + 1);
				continue;
			}
			break;
		}
	}

	private void spr80GA_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = spr80GA_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	private void spr80GB_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = spr80GB_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	private void spr80GC_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = spr80GC_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	private void spr80GD_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = spr80GD_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = sprAdvanceTax_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	/// <summary>
	/// Always totals column 4 into txtTotalAdvanceTax. That box starts blank, which Val reads as 0.
	/// </summary>
	private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
	{
		txtTotalAdvanceTax.Text = "";
		int lastRow = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
		int row = 0;
		while (true)
		{
			if (row <= lastRow)
			{
				txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[row, 4].Value)));
				row = checked(row + 1);
				continue;
			}
			break;
		}
		// The split into the two paid boxes is skipped when auto-calculation is off, leaving their
		// previous values in place.
		if (!blnAutoCalculate)
		{
			return;
		}
		txtAdvTaxPaid.Text = Conversions.ToString(0);
		txtSATaxPaid.Text = Conversions.ToString(0);
		int lastTaxRow = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
		int taxRow = 0;
		while (true)
		{
			if (taxRow <= lastTaxRow)
			{
				// The comparison is binary and case-sensitive, so only an exact "Advance Tax"
				// label counts; every other label, including a blank one, goes to txtSATaxPaid.
				if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[taxRow, 0].Text, "Advance Tax", false) == 0)
				{
					txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[taxRow, 4].Value)));
				}
				else
				{
					txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[taxRow, 4].Value)));
				}
				taxRow = checked(taxRow + 1);
				continue;
			}
			break;
		}
	}

	private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			SheetView sheetView = sprITR2SchdTR_Sheet1;
			sheetView.RowCount = checked(sheetView.RowCount + 1);
		}
	}

	/// <summary>
	/// Public, so it can be called directly as well as raised by the grid. It rebuilds four totals
	/// from zero on every call.
	/// </summary>
	public void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
	{
		txtTotTaxOnFSI.Text = Conversions.ToString(0);
		txtTxReliefUS90A.Text = Conversions.ToString(0);
		txtTotIncDTAAppl.Text = Conversions.ToString(0);
		txtTotIncDTANotAppl.Text = Conversions.ToString(0);
		int lastRow = checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
		int row = 0;
		while (true)
		{
			if (row <= lastRow)
			{
				// AddObject adds the raw cell value rather than a Val result, so a non-numeric
				// text value in columns 3 or 4 raises a conversion error.
				txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[row, 3].Value));
				txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[row, 4].Value));
				// The column 4 amount goes to the applicable total when column 5 is "90" or "90A"
				// and to the other total when it is "91"; rows with any other code feed neither.
				if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90", false) == 0 | (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "90A", false) == 0))
				{
					txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[row, 5].Text, "91", false) == 0)
				{
					txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[row, 4].Value)));
				}
				row = checked(row + 1);
				continue;
			}
			break;
		}
	}

	/// <summary>
	/// When column 0 holds "code - text", keeps the trimmed code in column 0 and moves the trimmed
	/// text to column 1; "12 - Sample" becomes "12" and "Sample". Only the first two
	/// hyphen-separated parts are used, so anything after a second hyphen is dropped.
	/// </summary>
	private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// Runs on every key press for the active row. After one split, column 0 no longer contains a
	/// hyphen, so later presses leave it alone.
	/// </summary>
	private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// Places the first part in column 1 and the second in column 0, the reverse of KeyDown. When
	/// KeyDown has already split the cell, no hyphen remains and this does nothing.
	/// </summary>
	private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}

	/// <summary>
	/// Records this grid as TPITRMod1.activeSpread so code reading that field acts on the grid last
	/// clicked.
	/// </summary>
	private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITR2SchdTR;
	}

	private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		string text = "";
		if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			text = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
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
	/// Acts only while column 0 is active, so key presses in other columns never rewrite the first
	/// two cells.
	/// </summary>
	private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
	{
		if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
		{
			string text = "";
			if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}
	}

	/// <summary>
	/// Same column 0 guard; like the other KeyUp handler, it puts the first part in column 1 and
	/// the second in column 0.
	/// </summary>
	private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
		{
			string text = "";
			if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
				sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}
	}

	private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITR2SchdFSI;
	}

	/// <summary>
	/// After any split, the active cell moves to column 2 of the same row, whether or not a hyphen
	/// was found.
	/// </summary>
	private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		string text = "";
		if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
		sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
	}

	/// <summary>
	/// Unlike the FSI handler, this has no active-column check, so it tests column 0 of the active
	/// row on every key press.
	/// </summary>
	private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
	{
		string text = "";
		if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
		}
	}
}
