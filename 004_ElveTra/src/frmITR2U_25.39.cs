/*
 * Copies the rows of ten spreadsheet sheets into ten consecutive tables of a Word document's
 * second section, one sheet per table in a fixed order. Each sheet has its own loop. The loop
 * reads rows from index 0 up to the sheet's non-empty row count minus one, writes a serial number
 * into the table's first column and cell text into the rest, and adds a table row for every sheet
 * row but the last. The caller supplies the open document and one character format, which is
 * applied to every written text run. The loops share nothing else and run one after another with
 * no catch, so an error in one table leaves the later tables unfilled.
 */
using FarPoint.Win.Spread;
using ElveTra.My;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR2U_25 : Form
{
	/// <summary>
	/// Fills tables 6 through 15 of document.Sections[1] in place and returns nothing. Tables are
	/// found by their position in that section, so adding or removing an earlier table in the
	/// template would shift every sheet onto a different table.
	/// </summary>
	private void WordFA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
	{
		// Table 6 is filled from the FAA sheet. Its bound is recomputed on each pass before the
		// break test, which behaves like the fixed bound of the later loops as long as the sheet
		// does not change during the call.
		int rowFAA = 0;
		while (true)
		{
			int currentRowFAA = rowFAA;
			// An empty sheet has NonEmptyRowCount 0, so the bound becomes -1 and the loop exits at
			// once, leaving the table untouched. Checked arithmetic throws OverflowException
			// instead of wrapping.
			int lastRowFAA = checked(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
			if (currentRowFAA > lastRowFAA)
			{
				break;
			}
			// Data starts at table row 4, and the rows above it are not written. Sheet row 0 goes
			// to table row 4, row 1 to row 5, and so on.
			int tableRow = checked(rowFAA + 4);
			// The table is looked up again on every pass, so only this index literal ties the loop
			// to its table.
			IWTable table = document.Sections[1].Tables[6];
			// A row is added for every sheet row but the last, so the table must already own
			// enough rows for the first entry. With 3 sheet rows the bound is 2: passes 0 and 1
			// each add a row, pass 2 does not, and text lands in table rows 4, 5 and 6 with
			// serials 1, 2 and 3. The table therefore needs at least five rows before the call.
			if (rowFAA < checked(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1))
			{
				// The two true arguments make Syncfusion copy the format of the existing last row
				// and create its cells. This gives the new row the same columns that the writes
				// below index into.
				table.AddRow(true, true);
			}
			// Column 0 gets the one-based serial number, which is the sheet row index plus one,
			// written as a decimal string.
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAA + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			// Table column 1 joins sheet columns 0 and 1 with two spaces. If the second cell is
			// empty the text still ends with those spaces, so "A" and "" give "A  ".
			table[tableRow, 1].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 0].Text + "  " + sprSchITR2FAA_Sheet1.Cells[rowFAA, 1].Text).ApplyCharacterFormat(characterformat);
			// The remaining FAA columns map one to one: sheet column n goes to table column n, up
			// to column 10.
			table[tableRow, 2].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 9].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[rowFAA, 10].Text).ApplyCharacterFormat(characterformat);
			rowFAA = checked(rowFAA + 1);
		}
		// Table 7 is filled from the FA2 sheet with the same row offset of 4 and the same
		// row-adding rule as table 6.
		int lastRowFA2 = checked(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
		int rowFA2 = 0;
		while (rowFA2 <= lastRowFA2)
		{
			int tableRow = checked(rowFA2 + 4);
			IWTable table = document.Sections[1].Tables[7];
			if (rowFA2 < checked(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFA2 + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			// Column 1 is joined as in table 6, and sheet columns 2 to 9 land in the same-numbered
			// table columns.
			table[tableRow, 1].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 0].Text + "  " + sprSchITR2FA2_Sheet1.Cells[rowFA2, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 9].Text).ApplyCharacterFormat(characterformat);
			// The last two columns are written crosswise: table column 10 takes sheet column 11
			// and table column 11 takes sheet column 10.
			table[tableRow, 10].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 11].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 11].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[rowFA2, 10].Text).ApplyCharacterFormat(characterformat);
			rowFA2 = checked(rowFA2 + 1);
		}
		// Table 8 is filled from the FA3 sheet and starts one row higher, at table row 3, so its
		// template needs at least four rows. It fills 12 columns, with sheet columns 2 to 11
		// landing in the same-numbered table columns.
		int lastRowFA3 = checked(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
		int rowFA3 = 0;
		while (rowFA3 <= lastRowFA3)
		{
			// With offset 3, sheet row 0 goes to table row 3. Two sheet rows add one table row and
			// write rows 3 and 4.
			int tableRow = checked(rowFA3 + 3);
			IWTable table = document.Sections[1].Tables[8];
			if (rowFA3 < checked(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFA3 + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 0].Text + "  " + sprSchITR2FA3_Sheet1.Cells[rowFA3, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 9].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 10].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 11].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[rowFA3, 11].Text).ApplyCharacterFormat(characterformat);
			rowFA3 = checked(rowFA3 + 1);
		}
		// Table 9 is filled from the FA4 sheet. It also starts at table row 3 and fills only
		// columns 0 to 7.
		int lastRowFA4 = checked(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
		int rowFA4 = 0;
		while (rowFA4 <= lastRowFA4)
		{
			// A table template of four rows is enough here because of the offset of 3, one fewer
			// than for the offset-4 tables.
			int tableRow = checked(rowFA4 + 3);
			IWTable table = document.Sections[1].Tables[9];
			if (rowFA4 < checked(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFA4 + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 0].Text + "  " + sprSchITR2FA4_Sheet1.Cells[rowFA4, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[rowFA4, 7].Text).ApplyCharacterFormat(characterformat);
			rowFA4 = checked(rowFA4 + 1);
		}
		// Table 10 is filled from the FAB sheet at offset 4. It joins two pairs of sheet columns,
		// so after column 3 the sheet index runs one ahead of the table index: sheet columns 5
		// through 12 fill table columns 4 through 11.
		int lastRowFAB = checked(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
		int rowFAB = 0;
		while (rowFAB <= lastRowFAB)
		{
			int tableRow = checked(rowFAB + 4);
			IWTable table = document.Sections[1].Tables[10];
			if (rowFAB < checked(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAB + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 0].Text + "  " + sprITR2SchFAB_Sheet1.Cells[rowFAB, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 2].Text).ApplyCharacterFormat(characterformat);
			// Table column 3 joins sheet columns 3 and 4, and this join is what shifts every later
			// column by one.
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 3].Text + "  " + sprITR2SchFAB_Sheet1.Cells[rowFAB, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 9].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 10].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 11].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 11].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[rowFAB, 12].Text).ApplyCharacterFormat(characterformat);
			rowFAB = checked(rowFAB + 1);
		}
		// Table 11 is filled from the FAC sheet at offset 4, with sheet columns 2 to 10 mapped to
		// the same table columns.
		int lastRowFAC = checked(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
		int rowFAC = 0;
		while (rowFAC <= lastRowFAC)
		{
			int tableRow = checked(rowFAC + 4);
			IWTable table = document.Sections[1].Tables[11];
			if (rowFAC < checked(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAC + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 0].Text + "  " + sprITR2SchFAC_Sheet1.Cells[rowFAC, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 9].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[rowFAC, 10].Text).ApplyCharacterFormat(characterformat);
			rowFAC = checked(rowFAC + 1 + 1);
		}
		// Table 12 is filled from the FAD sheet with the same layout as table 6: offset 4, column
		// 1 joined from sheet columns 0 and 1, and columns 2 to 10 mapped one to one.
		int lastRowFAD = checked(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
		int rowFAD = 0;
		while (rowFAD <= lastRowFAD)
		{
			int tableRow = checked(rowFAD + 4);
			IWTable table = document.Sections[1].Tables[12];
			// Same row-adding rule: a sheet with a single row adds nothing and writes only table
			// row 4.
			if (rowFAD < checked(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAD + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 0].Text + "  " + sprITR2SchFAD_Sheet1.Cells[rowFAD, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 9].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[rowFAD, 10].Text).ApplyCharacterFormat(characterformat);
			rowFAD = checked(rowFAD + 1);
		}
		// Table 13 is filled from the FAE sheet at offset 4, and unlike the other tables it joins
		// no cells.
		int lastRowFAE = checked(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
		int rowFAE = 0;
		while (rowFAE <= lastRowFAE)
		{
			int tableRow = checked(rowFAE + 4);
			IWTable table = document.Sections[1].Tables[13];
			if (rowFAE < checked(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAE + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			// Every FAE value moves one column to the right: sheet column n goes to table column n
			// + 1, so sheet columns 0 to 9 fill table columns 1 to 10.
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 0].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 2].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[rowFAE, 9].Text).ApplyCharacterFormat(characterformat);
			rowFAE = checked(rowFAE + 1);
		}
		// Table 14 is filled from the FAF sheet at offset 4. It uses the most sheet columns of any
		// loop, 16 in all.
		int lastRowFAF = checked(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
		int rowFAF = 0;
		while (rowFAF <= lastRowFAF)
		{
			int tableRow = checked(rowFAF + 4);
			IWTable table = document.Sections[1].Tables[14];
			if (rowFAF < checked(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			IWParagraph paragraph = table[tableRow, 0].AddParagraph();
			int serialNo = checked(rowFAF + 1);
			paragraph.AppendText(Conversions.ToString(serialNo)).ApplyCharacterFormat(characterformat);
			// Table columns 1 to 5 each join a pair of sheet columns (0+1, 2+3, 4+5, 6+7 and 8+9).
			// From table column 6 on, the sheet index therefore runs four ahead: sheet columns 10
			// to 15 fill table columns 6 to 11.
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 0].Text + "  " + sprITR2SchFAF_Sheet1.Cells[rowFAF, 1].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 2].Text + "  " + sprITR2SchFAF_Sheet1.Cells[rowFAF, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 4].Text + "  " + sprITR2SchFAF_Sheet1.Cells[rowFAF, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 6].Text + "  " + sprITR2SchFAF_Sheet1.Cells[rowFAF, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 8].Text + "  " + sprITR2SchFAF_Sheet1.Cells[rowFAF, 9].Text).ApplyCharacterFormat(characterformat);
			// From here on each table column takes a single sheet cell, with no separator added.
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 10].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 11].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 12].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 9].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 13].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 10].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 14].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 11].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[rowFAF, 15].Text).ApplyCharacterFormat(characterformat);
			rowFAF = checked(rowFAF + 1);
		}
		// Table 15 is filled from the FAG sheet at offset 4, the last table this method fills.
		// Only columns 0 to 8 are written.
		int lastRowFAG = checked(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
		int rowFAG = 0;
		while (rowFAG <= lastRowFAG)
		{
			int tableRow = checked(rowFAG + 4);
			IWTable table = document.Sections[1].Tables[15];
			if (rowFAG < checked(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1))
			{
				table.AddRow(true, true);
			}
			// Serial numbering is the same as in the other loops, but it is written inline without
			// a separate paragraph variable.
			table[tableRow, 0].AddParagraph().AppendText(Conversions.ToString(checked(rowFAG + 1))).ApplyCharacterFormat(characterformat);
			table[tableRow, 1].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 0].Text + "  " + sprITR2SchFAG_Sheet1.Cells[rowFAG, 1].Text).ApplyCharacterFormat(characterformat);
			// Columns 1 and 2 join sheet pairs 0+1 and 2+3, so afterwards the sheet index runs two
			// ahead: sheet columns 4 to 9 fill table columns 3 to 8.
			table[tableRow, 2].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 2].Text + "  " + sprITR2SchFAG_Sheet1.Cells[rowFAG, 3].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 3].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 4].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 4].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 5].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 5].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 6].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 6].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 7].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 7].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 8].Text).ApplyCharacterFormat(characterformat);
			table[tableRow, 8].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[rowFAG, 9].Text).ApplyCharacterFormat(characterformat);
			rowFAG = checked(rowFAG + 1);
		}
	}
}
