/*
 * Copies the rows of five spreadsheet sheets on the form into five fixed tables of a Syncfusion
 * Word document, one table per sheet. Each table is found by its position within a document
 * section. Each block writes sheet rows into table rows starting at a fixed offset that leaves the
 * table's heading rows alone. The first cell of each written row gets a 1-based serial number, the
 * other cells take the sheet cells' display text, and every run of text gets the passed character
 * format. The five blocks share only the loop counter, so their order does not matter. Each block
 * relies on its table already holding a row at its start offset.
 */
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.DocIO;
using Syncfusion.Pdf;
using FarPoint.Win;
using ElveTra;
using FarPoint.CalcEngine;
using System.Security.Policy;
using System.Security.Cryptography;
using static ElveTra.frmITR2U_24;

namespace ElveTra
{
	public partial class frmITR2U_24 : Form
	{

		/// <summary>
		/// Fills the passed document's tables in place and returns nothing; the sheets are only
		/// read. Each cell write calls AddParagraph, so the text lands in a new paragraph after
		/// whatever the template cell already holds.
		/// </summary>
		private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			int row;
			// numRows is the last row index to copy. An empty sheet gives -1, so the loop is
			// skipped and the table's existing row stays blank. The checked arithmetic throws
			// OverflowException instead of wrapping.
			int numRows = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount + 0 - 1);
			// For this sheet, sheet columns 1 to 4 go to table columns 1 to 4, and sheet column 0
			// is not copied. Table column 0 takes the serial number.
			for (row = 0; row <= numRows; row = checked(row + 1))
			{
				// Sheet row 0 maps to table row 2, so table rows 0 and 1 are kept for headings.
				// For example, sheet row 3 lands in table row 5.
				int SrNo = checked(row + 2);
				// The table is looked up by position, as the 93rd table of the first section.
				// Adding or removing an earlier table in the template makes this index point at a
				// different table.
				IWTable tableReplaceSrNo = document.Sections[0].Tables[92];
				// A row is appended for every sheet row except the last, so n sheet rows add n-1
				// rows to the one already at the start offset. With 3 sheet rows, iterations 0 and
				// 1 append rows 3 and 4, and rows 2, 3 and 4 get serials 1, 2 and 3. The append
				// comes before the writes, so the row the next iteration writes to already exists.
				if (row < checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1))
				{
					// Passing true, true copies the formatting of the table's last row and creates
					// its cells, so the indexed cell casts below find a body to write into.
					tableReplaceSrNo.AddRow(true, true);
				}
				((WTextBody)tableReplaceSrNo[SrNo, 0]).AddParagraph().AppendText(checked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo[SrNo, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo[SrNo, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo[SrNo, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo[SrNo, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
			}

			// Repeats the pattern for the next sheet. Here sheet columns 0 to 3 go to table
			// columns 1 to 4.
			numRows = checked(sprTDS16_Sheet1.NonEmptyRowCount - 1);
			for (row = 0; row <= numRows; row = checked(row + 1))
			{
				// An offset of 3 means this table keeps three rows above its data, so sheet row 0
				// goes to table row 3.
				int SrNo2 = checked(row + 3);
				// This is the 96th table of the first section, so it shifts the same way if
				// earlier tables change.
				IWTable tableReplaceSrNo2 = document.Sections[0].Tables[95];
				// The same n-1 append rule applies. A single sheet row writes only into the
				// existing row 3 and appends nothing.
				if (row < checked(sprTDS16_Sheet1.NonEmptyRowCount - 1))
				{
					tableReplaceSrNo2.AddRow(true, true);
				}
				((WTextBody)tableReplaceSrNo2[SrNo2, 0]).AddParagraph().AppendText(checked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo2[SrNo2, 1]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo2[SrNo2, 2]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo2[SrNo2, 3]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo2[SrNo2, 4]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
			}

			// Copies sixteen sheet columns, 0 to 15, into table columns 1 to 16 beside the serial
			// number. The table must therefore have at least seventeen cells per row.
			numRows = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
			for (row = 0; row <= numRows; row = checked(row + 1))
			{
				// The data starts at table row 5 and leaves five rows above it. For example, sheet
				// row 2 becomes table row 7 with serial 3.
				int SrNo3 = checked(row + 5);
				// This is the first table of the second section. The second-section indices count
				// tables within that section only.
				IWTable tableReplaceSrNo3 = document.Sections[1].Tables[0];
				// Appending before the write keeps the row for the next sheet row ready. With 2
				// sheet rows, one row is added at index 6.
				if (row < checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1))
				{
					tableReplaceSrNo3.AddRow(true, true);
				}
				((WTextBody)tableReplaceSrNo3[SrNo3, 0]).AddParagraph().AppendText(checked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo3[SrNo3, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[row, 15].Text).ApplyCharacterFormat(characterformat);
			}

			// Uses the same seventeen-column layout as the previous block, starting at table row
			// 5. The sheet's columns 0 to 15 follow the serial number in order.
			numRows = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
			for (row = 0; row <= numRows; row = checked(row + 1))
			{
				int SrNo4 = checked(row + 5);
				// This is the third table of the second section. Its index is also positional, so
				// inserting a table before it changes which table is filled.
				IWTable tableReplaceSrNo4 = document.Sections[1].Tables[2];
				// The same rule applies: every sheet row but the last appends one row.
				if (row < checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1))
				{
					tableReplaceSrNo4.AddRow(true, true);
				}
				((WTextBody)tableReplaceSrNo4[SrNo4, 0]).AddParagraph().AppendText(checked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 11].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 12].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 13].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 14].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo4[SrNo4, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[row, 15].Text).ApplyCharacterFormat(characterformat);
			}

			// Copies eleven sheet columns, 0 to 10, into table columns 1 to 11. The table needs
			// twelve cells per row.
			numRows = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
			for (row = 0; row <= numRows; row = checked(row + 1))
			{
				int SrNo5 = checked(row + 5);
				// This is the fifth table of the second section. Its data starts at row 5, like
				// the two blocks above.
				IWTable tableReplaceSrNo5 = document.Sections[1].Tables[4];
				// The append rule is the same as in the other blocks. An empty sheet writes
				// nothing, and a single row fills only the existing row 5.
				if (row < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
				{
					tableReplaceSrNo5.AddRow(true, true);
				}
				((WTextBody)tableReplaceSrNo5[SrNo5, 0]).AddParagraph().AppendText(checked(row + 1).ToString()).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)tableReplaceSrNo5[SrNo5, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
			}

		}
	}
}
