/*
 * Recalculates the closing balances of a losses grid whenever it changes, moves between tabs,
 * shows or hides a tenant panel, and splits hyphenated entries in several grids into two cells.
 * The losses handler reads and writes fixed cell positions, and also fills a text box with a
 * total. The splitting handlers act on the active row, or the event row, in column 0; text before
 * the first hyphen and text after it go to columns 0 and 1. Which half lands in which column
 * differs between handlers. KeyDown runs before KeyUp, and once a split removes the hyphen the
 * later handler usually finds nothing to do.
 */
using System;
using System.Drawing;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra;

public partial class frmITR3_24 : Form
{
	/// <summary>
	/// For each column from 2 on, works out a row 17 balance from that column's own rows 14 to 16
	/// and from a limit row chosen by the column number.
	/// </summary>
	private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
	{
		SheetView sheet = sprBfCfLosses_Sheet1;
		// Conversion.Val reads the leading number in the cell's value, so blank or non-numeric
		// text counts as 0.
		double CellVal(int row, int col) => Conversion.Val(RuntimeHelpers.GetObjectValue(sheet.Cells[row, col].Value));

		// The checked cast throws OverflowException if the sheet has more than 32767 columns.
		// Columns 0 and 1 are never processed.
		short lastColumn = checked((short)(sheet.ColumnCount - 1));
		for (short col = 2; col <= lastColumn; col = checked((short)(col + 1)))
		{
			int limitRow;
			int sourceColumn = col;
			// Picks the row that holds the limit compared against the set-off. Columns 6 and 10
			// use row 9, column 7 uses row 0, and every other column uses row 5.
			switch (col)
			{
			case 6:
			case 10:
				limitRow = 9;
				break;
			case 7:
				limitRow = 0;
				break;
			case 3:
			case 4:
			case 5:
				// Columns 3 to 5 form one group: rows 0 to 13 of column 5 are first set to column
				// 3 minus column 4.
				for (short row = 0; row <= 13; row = checked((short)(row + 1)))
				{
					sheet.Cells[row, 5].Text = Conversions.ToString(CellVal(row, 3) - CellVal(row, 4));
				}
				// After the loop's increment, the loop resumes at column 6, so columns 4 and 5 are
				// never visited alone and row 17 of columns 3 and 4 is not written. The group's
				// result lands in column 5, with its set-off and row 16 taken from column 3.
				col = 5;
				sourceColumn = 3;
				limitRow = 5;
				break;
			default:
				limitRow = 5;
				break;
			}

			// Example for column 2: row 15 = 100, limit row 5 = 300, row 14 = 500 and row 16 = 50.
			// The balance is 500 - 100 + 50 = 450, and since 100 <= 300, row 17 becomes 450 - 200
			// = 250.
			double setOff = CellVal(15, sourceColumn);
			double limit = CellVal(limitRow, col);
			double balance = CellVal(14, col) - setOff + CellVal(16, sourceColumn);
			// When the set-off exceeds the limit, the balance is written unreduced. With a set-off
			// of 400 in the example above, row 17 becomes 500 - 400 + 50 = 150.
			if (setOff > limit)
			{
				sheet.Cells[17, col].Text = Conversions.ToString(balance);
			}
			else
			{
				sheet.Cells[17, col].Text = Conversions.ToString(balance - (limit - setOff));
			}
		}

		// Totals row 16 over columns 2, 3 and 6 to 10, leaving out columns 4 and 5.
		txtLossesOfCrYear.Text = Conversions.ToString(unchecked(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 9].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 10].Value))));
	}

	private void btnPrev_Click(object sender, EventArgs e)
	{
		// SelectedIndex is -1 when no tab is selected, and the guard below also covers that case.
		int selectedIndex = TabControl1.SelectedIndex;
		if (selectedIndex <= 0)
		{
			return;
		}
		checked
		{
			int selectedIndex2 = unchecked(selectedIndex) - 1;
			TabControl1.SelectTab(selectedIndex2);
		}
	}

	private void btnNext_Click(object sender, EventArgs e)
	{
		int selectedIndex = TabControl1.SelectedIndex;
		checked
		{
			// Stops at the last tab. With no tabs, SelectedIndex and TabCount - 1 are both -1, so
			// it returns.
			if (selectedIndex >= TabControl1.TabCount - 1)
			{
				return;
			}
			int selectedIndex2 = selectedIndex + 1;
			TabControl1.SelectTab(selectedIndex2);
		}
	}

	private void btnTenantDetails_Click(object sender, EventArgs e)
	{
		// Toggles the panel. Each time the panel is shown, it is placed at a fixed position and
		// size and brought to the front so other controls don't cover it.
		if (!grbTenant.Visible)
		{
			grbTenant.Visible = true;
			grbTenant.Location = new Point(85, 168);
			grbTenant.Size = new Size(731, 229);
			grbTenant.BringToFront();
		}
		else
		{
			grbTenant.Visible = false;
		}
	}

	/// <summary>
	/// Stores this grid in the shared TPITRMod1.activeSpread field whenever the mouse moves over
	/// it.
	/// </summary>
	private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
	{
		TPITRMod1.activeSpread = sprITR2SchdFSI;
	}

	/// <summary>
	/// If column 0 of the active row holds a hyphen, the part before the first hyphen goes to
	/// column 1 and the part after it replaces column 0, both trimmed. For "A - B", column 1
	/// becomes "A" and column 0 becomes "B". For "A-B-C", "C" is dropped.
	/// </summary>
	private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
	{
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	/// <summary>
	/// Same split as KeyDown. After KeyDown has split a single-hyphen entry, column 0 has no hyphen
	/// left, so this handler does nothing.
	/// </summary>
	private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	/// <summary>
	/// When the cursor advances past the end, a row is inserted at the index equal to the number of
	/// non-empty rows. That index is just below the last filled row when the filled rows are
	/// contiguous from the top.
	/// </summary>
	private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
		}
	}

	/// <summary>
	/// Runs on the row whose combo just closed. Here the text before the hyphen stays in column 0
	/// and the text after it goes to column 1.
	/// </summary>
	private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
		{
			string text = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
	{
		// Acts only while the active column is 0, and keeps the text before the hyphen in column
		// 0, as the combo handler does.
		if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 && sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
	{
		// Also limited to column 0, but the halves go the other way round from KeyDown: the text
		// before the hyphen goes to column 1.
		if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 && sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
	{
		// Same split as the TR grid: the text before the hyphen moves to column 1 and the text
		// after it stays in column 0.
		if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
			sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
			sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
	{
		// Same split as above, applied to this grid's active row.
		if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
	{
		// Same split as above, applied to this grid's active row.
		if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
	{
		// Same split as above, applied to this grid's active row.
		if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
	{
		if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}

	private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
	{
		// Same split as above: the text before the first hyphen goes to column 1 and the text
		// after it replaces column 0.
		if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
		{
			string text = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
			sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}
	}
}
