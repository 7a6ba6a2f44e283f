/*
 * Fills the salary and house-property sections of a Word return template from the form's
 * spreadsheet grids and text boxes. The method writes into three fixed tables of the first section
 * (indexes 5, 7 and 10) and grows each one with AddRow as it goes. It drops totals into named
 * bookmarks after the allowance table and again after the property table. Each table pass keeps
 * its own write-row counter and relies on the table already holding the rows that its first writes
 * hit. The caller supplies the open document, a navigator over its bookmarks and two character
 * formats: one for headings and values, the other for field labels.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra;

public partial class frmITR2_25 : Form
{
	/// <summary>
	/// Runs in fixed order: salary blocks into table 5, allowance rows into table 7, salary
	/// bookmarks, property blocks into table 10, then house-property bookmarks. None of the ref
	/// parameters is reassigned, so the caller's objects are only changed, never replaced. The
	/// salary and allowance grids keep one record per row. The house-property grid keeps one
	/// property per column, with its fields running down the rows.
	/// </summary>
	private void WordSalary_HP(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document, ref WCharacterFormat characterformatnonbold)
	{
		// index and row start at zero, so the no-salary branch writes its heading as "Salary1"
		// into row 0.
		int index = default(int);
		int row = default(int);
		// nextRow holds the first table row of the next salary block; each block moves it forward
		// by 11.
		int nextRow = 0;
		string rowOffset;
		// The grid's non-empty row count chooses between one filled block per salary row and a
		// single block of labels with empty values.
		if (sprSalary_Sheet1.NonEmptyRowCount > 0)
		{
			// Each block writes row+k only after k AddRow calls, so the write finds an existing
			// row as long as the template table holds at least one row. Because AddRow appends at
			// the end, the row written at offset k is always one that already exists.
			WTable salaryTable = (WTable)document.Sections[0].Tables[5];
			// The branch condition guarantees lastSalaryIndex is at least 0, so the loop runs at
			// least once.
			int lastSalaryIndex = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
			index = 0;
			while (index <= lastSalaryIndex)
			{
				// Example: the second salary (index 1) starts at row 11 and fills rows 11 to 21.
				row = nextRow;
				((WParagraph)((WTextBody)salaryTable[row, 0]).AddParagraph()).AppendText("Salary" + checked(index + 1).ToString()).ApplyCharacterFormat(characterformat);
				// This AddRow creates row+1. Its label cells in table columns 0 and 2 take the
				// label format, and grid columns 0 and 1 fill value columns 1 and 3.
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 1), 0]).AddParagraph()).AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 1), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 0].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)salaryTable[checked(row + 1), 2]).AddParagraph()).AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 1), 3]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
				// Grid columns are not read in order. Address comes from 14, nature of employment
				// from 13, town from 15, and state and PIN from 16 and 17, joined with " , ".
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 2), 0]).AddParagraph()).AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 2), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 14].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)salaryTable[checked(row + 2), 2]).AddParagraph()).AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 2), 3]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 13].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 3), 0]).AddParagraph()).AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 3), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 15].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)salaryTable[checked(row + 3), 2]).AddParagraph()).AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 3), 3]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 16].Text + " , " + sprSalary_Sheet1.Cells[index, 17].Text).ApplyCharacterFormat(characterformat);
				// From here each row has one label and one value. Gross salary comes from grid
				// column 12, and the section 17 and retirement-benefit amounts come from columns
				// 2, 4, 6, 8, 10 and 11.
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 4), 0]).AddParagraph()).AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 4), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 12].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 5), 0]).AddParagraph()).AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 5), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 6), 0]).AddParagraph()).AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 6), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 7), 0]).AddParagraph()).AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 7), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 8), 0]).AddParagraph()).AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 8), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 9), 0]).AddParagraph()).AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 9), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat);
				salaryTable.AddRow(true, true);
				((WParagraph)((WTextBody)salaryTable[checked(row + 10), 0]).AddParagraph()).AppendText("Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year.)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)salaryTable[checked(row + 10), 1]).AddParagraph()).AppendText(sprSalary_Sheet1.Cells[index, 11].Text).ApplyCharacterFormat(characterformat);
				// This eleventh AddRow leaves an empty row at row+11, which becomes the next
				// block's heading row. After the last salary it stays as a blank trailing row.
				salaryTable.AddRow(true, true);
				// nextRow advances past the eleven rows (row to row+10) this block wrote.
				nextRow = checked(row + 11);
				checked
				{
					index++;
				}
			}
		}
		else
		{
			// A single template is written here: the same headings and labels over rows 0 to 9,
			// with every value cell given an empty string. No row is appended after the last
			// write, so no blank trailing row follows.
			WTable emptySalaryTable = (WTable)document.Sections[0].Tables[5];
			((WParagraph)((WTextBody)emptySalaryTable[row, 0]).AddParagraph()).AppendText("Salary" + checked(index + 1).ToString()).ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 1), 0]).AddParagraph()).AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 1), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 1), 2]).AddParagraph()).AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 1), 3]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 2), 0]).AddParagraph()).AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 2), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 2), 2]).AddParagraph()).AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 2), 3]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 3), 0]).AddParagraph()).AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 3), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 3), 2]).AddParagraph()).AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 3), 3]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 4), 0]).AddParagraph()).AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 4), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 5), 0]).AddParagraph()).AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 5), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 6), 0]).AddParagraph()).AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 6), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 7), 0]).AddParagraph()).AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 7), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 8), 0]).AddParagraph()).AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 8), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
			emptySalaryTable.AddRow(true, true);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 9), 0]).AddParagraph()).AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
			((WParagraph)((WTextBody)emptySalaryTable[checked(row + 9), 1]).AddParagraph()).AppendText("").ApplyCharacterFormat(characterformat);
		}
		// Allowance rows go to table 7, starting at table row 1, so row 0 is never written. With
		// an empty grid, lastAllowanceIndex is -1 and the loop writes nothing.
		int lastAllowanceIndex = checked(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1);
		index = 0;
		while (index <= lastAllowanceIndex)
		{
			// Row 0 is skipped. Table columns get a 1-based serial number, then grid columns 0, 2
			// and 1, in that order.
			row = checked(index + 1);
			// Fetching the table inside the loop is harmless, since only rows change, never the
			// table list.
			WTable allowanceTable = (WTable)document.Sections[0].Tables[7];
			// A row is appended for every entry except the last, so n entries add n-1 rows; this
			// fits a table that starts with row 0 plus one data row. Example with 3 entries: index
			// 0 appends (rows 0-2) and writes row 1, index 1 appends (rows 0-3) and writes row 2,
			// and index 2 appends nothing and writes row 3.
			if (index < checked(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1))
			{
				allowanceTable.AddRow(true, true);
			}
			((WParagraph)((WTextBody)allowanceTable[row, 0]).AddParagraph()).AppendText(checked(index + 1).ToString()).ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)allowanceTable[row, 1]).AddParagraph()).AppendText(sprOtherAllowanceDetails_Sheet1.Cells[index, 0].Text).ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)allowanceTable[row, 2]).AddParagraph()).AppendText(sprOtherAllowanceDetails_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
			((WParagraph)((WTextBody)allowanceTable[row, 3]).AddParagraph()).AppendText(sprOtherAllowanceDetails_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
			checked
			{
				index++;
			}
		}
		// Each MoveToBookmark positions the navigator, and the InsertText after it writes at that
		// bookmark, so every move/insert pair must stay together.
		bookmarkNavigator.MoveToBookmark("SchSal3");
		bookmarkNavigator.InsertText(txtTotalOtherAllowance.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("Ded89Aiia");
		bookmarkNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SalGrs");
		bookmarkNavigator.InsertText(txtTotalGrossSalary.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal4");
		bookmarkNavigator.InsertText(txtNetSalary.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal5");
		bookmarkNavigator.InsertText(txtDeductionUS16.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal5a");
		bookmarkNavigator.InsertText(txtSal16ia.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal5b");
		bookmarkNavigator.InsertText(txtSal16ii.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal5c");
		bookmarkNavigator.InsertText(txtSal16iii.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSal6");
		bookmarkNavigator.InsertText(txtSalaryIncome.Text).ApplyCharacterFormat(characterformat);
		// The property pass reuses row and nextRow as block-start counters for table 10, so both
		// are reset to 0 here.
		row = 0;
		nextRow = 0;
		// Offsets only ever move by 1.0 from 0, so the rounding in each index expression never
		// changes the value.
		rowOffset = Conversions.ToString(0);
		// Properties are laid out one per grid column, and column 0 is never read, so the loop
		// runs from column 1 to the last non-empty column. A grid with one or no non-empty columns
		// writes no property blocks.
		int lastPropertyColumn = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
		int firstPropertyColumn = 1;
		for (int i = firstPropertyColumn; i <= lastPropertyColumn; i = checked(i + 1))
		{
			// Columns whose row-0 cell (the address) is empty are skipped without touching the
			// table. The heading still uses the column number i, so skipping column 2 makes the
			// next block read "Property 3".
			if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[0, i].Text, "", TextCompare: false) != 0)
			{
				// row moves past the previous block by its row count, held in nextRow (0 for the
				// first block).
				row = checked(row + nextRow);
				// Offsets restart at 0 for each block; row alone locates the block within the
				// table.
				rowOffset = Conversions.ToString(0);
				// As in the salary pass, every step to a new offset is paired with an AddRow, so
				// the indexed row exists when it is written.
				WTable propertyTable = (WTable)document.Sections[0].Tables[10];
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Property " + i.ToString()).ApplyCharacterFormat(characterformat);
				// Offsets 1 to 3 hold address and town, state/PIN and co-owned flag, and share
				// percentage, drawn from grid rows 0 to 5 of this column.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
				// The co-owned cell's value object is compared with the string "True". Any other
				// value, including an empty cell, prints "No".
				if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, i].Value, "True", TextCompare: false))
				{
					((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText("Yes").ApplyCharacterFormat(characterformat);
				}
				else
				{
					((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText("No").ApplyCharacterFormat(characterformat);
				}
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
				// Offset 4 held the co-owner column headers, so matched co-owner rows start at
				// offset 5.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				int lastCoOwnerIndex = checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
				int coOwnerIndex = 0;
				while (coOwnerIndex <= lastCoOwnerIndex)
				{
					// The comparison is exact on doubles, so a co-owner tagged 2 appears only
					// under column 2.
					if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerIndex, 0].Text) == (double)i)
					{
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerIndex, 1].Text).ApplyCharacterFormat(characterformat);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerIndex, 2].Text).ApplyCharacterFormat(characterformat);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerIndex, 3].Text).ApplyCharacterFormat(characterformat);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerIndex, 4].Text).ApplyCharacterFormat(characterformat);
						// Each matched co-owner takes one row and appends one, so c matches push
						// the offset to 5+c.
						rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
						propertyTable.AddRow(true, true);
					}
					checked
					{
						coOwnerIndex++;
					}
				}
				// This step leaves the row after the co-owner entries empty, so Type of Property
				// lands at offset 6+c.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Type of Property").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
				// Tenant rows start at offset 7+c.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				// Tenants are matched like co-owners, on the property number in grid column 0.
				// Each match writes name and PAN with their labels on one row and appends one. No
				// step follows the loop, so the A/B row sits at offset 7+c+t, where t is the
				// number of tenant matches.
				int lastTenantIndex = checked(sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
				int tenantIndex = 0;
				while (tenantIndex <= lastTenantIndex)
				{
					// A tenant row whose column 0 text is not numeric makes this conversion throw,
					// as with co-owners.
					if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[tenantIndex, 0].Text) == (double)i)
					{
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprTenantDetails_Sheet1.Cells[tenantIndex, 1].Text).ApplyCharacterFormat(characterformat);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
						((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprTenantDetails_Sheet1.Cells[tenantIndex, 2].Text).ApplyCharacterFormat(characterformat);
						rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
						propertyTable.AddRow(true, true);
					}
					checked
					{
						tenantIndex++;
					}
				}
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterformat);
				// The lettered amounts read grid rows 9 to 19 of this column, two to a row, until
				// K stands alone.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("I.Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterformat);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 2]).AddParagraph()).AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 3]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterformat);
				// Country, ZIP and the two owner rows each take one row, reading grid rows 20 to
				// 23.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Country Name").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[20, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("ZIP Code)").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[21, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Owner of the Property").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[22, i].Text).ApplyCharacterFormat(characterformat);
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 0]).AddParagraph()).AppendText("Owner of the others").ApplyCharacterFormat(characterformatnonbold);
				((WParagraph)((WTextBody)propertyTable[checked((int)Math.Round((double)row + Conversions.ToDouble(rowOffset))), 1]).AddParagraph()).AppendText(sprHouseProperty_Sheet1.Cells[23, i].Text).ApplyCharacterFormat(characterformat);
				// The final AddRow leaves a spare row at offset 17+c+t, which the next property's
				// heading will use.
				rowOffset = Conversions.ToString(Conversions.ToDouble(rowOffset) + 1.0);
				propertyTable.AddRow(true, true);
				// nextRow becomes the number of rows this block used. Example: one co-owner and no
				// tenants gives 17+1+0 = 18, so the next heading goes to row+18.
				nextRow = Conversions.ToInteger(rowOffset);
			}
		}
		// The house-property totals go into their bookmarks only after table 10 is complete.
		bookmarkNavigator.MoveToBookmark("HP3a");
		bookmarkNavigator.InsertText(txtHPPassInc.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("HP3b");
		bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
	}
}
