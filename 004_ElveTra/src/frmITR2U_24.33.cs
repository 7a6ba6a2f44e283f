/*
 * Copies values from this form's text boxes, combo box and spreadsheet sheets into a Word
 * document, and keeps a few on-screen totals in step with their source fields. The two Word
 * methods receive a document, a bookmark navigator over it and one character format from the
 * caller. Single values are written by jumping to a named bookmark and inserting text.
 * Variable-length sheets are written into tables found by fixed position in the first section. The
 * remaining handlers re-sum sheet columns into text boxes, copy a deduction amount, open a web
 * page and show the details group box from a sheet button.
 */
using System;
using System.Diagnostics;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using ElveTra.My;

namespace ElveTra;
    public partial class frmITR2U_24 : Form
    {
	/// <summary>
	/// Fills bookmarks from the AMT text boxes and from fixed cells of sprSchAMTC_Sheet1, then
	/// copies three sheets row by row into tables 65, 66 and 75. All three parameters are passed by
	/// ref but are only used, never reassigned. Every inserted or appended run gets the same
	/// character format, so the caller controls the font of everything this method writes.
	/// </summary>
	private void WordAMT_SI_SPI_PTI(ref BookmarksNavigator bookmarkNavigator, ref global::Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref global::Syncfusion.DocIO.DLS.WordDocument document)
	{
		// Each pair moves the navigator to a bookmark and inserts at that point, so a bookmark
		// receives a value only when its move comes right before its insert. Reordering the lines
		// inside a pair would put text at the wrong place.
		bookmarkNavigator.MoveToBookmark("SchAMT1");
		bookmarkNavigator.InsertText(txtAMTTotInc.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMT2a");
		bookmarkNavigator.InsertText(txtAMTAdj.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMT3");
		bookmarkNavigator.InsertText(txtAMTTotAdj.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMT4");
		bookmarkNavigator.InsertText(txtAMTJC.Text).ApplyCharacterFormat(characterformat);
		// Summary values come from column 5 of rows 0, 1, 2, 20 and 21. The grid from row 7 down
		// is read column by column in the blocks that follow.
		bookmarkNavigator.MoveToBookmark("SchAMTC1");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC2");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC3");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC5");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC6");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[21, 5].Text).ApplyCharacterFormat(characterformat);
		// Column 1, rows 7 to 19, in order; the bookmark names do not follow the row order. For
		// example, row 18 goes to SchAMTC4B17 and row 19 to SchAMTC4B18.
		bookmarkNavigator.MoveToBookmark("SchAMTC4B11");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B12");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B13");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[9, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B14");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[10, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B15");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[11, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B16");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[12, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B19");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[13, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B20");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[14, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B40");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[15, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB123");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[16, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB124");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[17, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B17");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 1].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B18");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 1].Text).ApplyCharacterFormat(characterformat);
		// Column 2 runs from row 7 to 17 and then jumps to row 19, so row 18 of this column is
		// never read. Columns 3 and 4 below follow the same pattern.
		bookmarkNavigator.MoveToBookmark("SchAMTC4B21");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B22");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B23");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B24");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B25");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B26");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B27");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B29");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B41");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[15, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB223");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[16, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB224");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[17, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B28");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 2].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B31");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[7, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B32");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[8, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B33");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[9, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B34");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[10, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B35");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[11, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B36");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[12, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B39");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[13, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B391");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[14, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B42");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[15, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB323");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[16, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCB324");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[17, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B38");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 3].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C1");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C2");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C3");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C4");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C5");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C6");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C7");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C9");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B44");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCC23");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCC24");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4C8");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);
		// Column 5 covers rows 7 to 19 with none skipped. Row 18 is therefore read only in columns
		// 1 and 5.
		bookmarkNavigator.MoveToBookmark("SchAMTC4D1");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[7, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D2");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[8, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D3");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[9, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D4");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[10, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D5");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[11, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D6");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[12, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D7");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[13, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D8");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[14, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4B45");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[15, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCD23");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[16, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTCD24");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[17, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D9");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchAMTC4D10");
		bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 5].Text).ApplyCharacterFormat(characterformat);
		// Last row index to copy. If NonEmptyRowCount is 0 this is -1 and the loop body never
		// runs. The checked cast throws OverflowException if the count minus one falls outside the
		// short range.
		short num = checked((short)(sprMinorIncome_Sheet1.NonEmptyRowCount - 1));
		// The increment is checked as well, so the counter can never wrap past the short maximum.
		for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked(num2 + 1)))
		{
			// Sheet row n is written to table row n + 2, so table rows 0 and 1 are left untouched.
			short row = checked((short)unchecked(num2 + 2));
			// The table is picked by its position among the tables of section 0. Adding or
			// removing any earlier table in the document shifts which table this index selects.
			IWTable iWTable = document.Sections[0].Tables[65];
			// A row is appended on every pass except the last, which adds count − 1 rows in total.
			// With 3 sheet rows, two rows are added and data lands in table rows 2, 3 and 4. The
			// table must therefore already have a row at index 2 before the loop starts.
			if (num2 < checked(sprMinorIncome_Sheet1.NonEmptyRowCount - 1))
			{
				iWTable.AddRow(true, true);
			}
			// Column 0 gets a 1-based serial number (n + 1), not a sheet value. AddParagraph
			// appends a new paragraph, so any text already in the cell stays above the inserted
			// value.
			iWTable[row, 0].AddParagraph().AppendText((num2 + 1).ToString()).ApplyCharacterFormat(characterformat);
			// Sheet columns 0 to 4 map to table columns 1 to 5, shifted one place right to make
			// room for the serial.
			iWTable[row, 1].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[num2, 0].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 2].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[num2, 1].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 3].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[num2, 2].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 4].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[num2, 3].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 5].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[num2, 4].Text).ApplyCharacterFormat(characterformat);
		}
		// The three totals are written between the minor-income table and the next table and do
		// not depend on either loop.
		bookmarkNavigator.MoveToBookmark("SchSITot1");
		bookmarkNavigator.InsertText(txtSIincTot.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSITot2");
		bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchSITot3");
		bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
		// Same fill pattern as the loop above: rows start at table row 2 in table 66, and sheet
		// columns 0 to 4 go to table columns 1 to 5 after the serial.
		short num3 = checked((short)(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1));
		for (short num4 = 0; num4 <= num3; num4 = checked((short)unchecked(num4 + 1)))
		{
			short row2 = checked((short)unchecked(num4 + 2));
			IWTable iWTable2 = document.Sections[0].Tables[66];
			if (num4 < checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1))
			{
				iWTable2.AddRow(true, true);
			}
			iWTable2[row2, 0].AddParagraph().AppendText((num4 + 1).ToString()).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 1].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[num4, 0].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 2].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[num4, 1].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 3].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[num4, 2].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 4].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[num4, 3].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 5].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[num4, 4].Text).ApplyCharacterFormat(characterformat);
		}
		// Nine sheet columns (0 to 8) fill table columns 1 to 9 of table 75, after the serial in
		// column 0.
		short num5 = checked((short)(sprPTI_Sheet1.NonEmptyRowCount - 1));
		for (short num6 = 0; num6 <= num5; num6 = checked((short)unchecked(num6 + 1)))
		{
			// This table's data starts one row lower, at table row 3, so it needs existing rows up
			// to index 3.
			short row3 = checked((short)unchecked(num6 + 3));
			IWTable iWTable3 = document.Sections[0].Tables[75];
			if (num6 < checked(sprPTI_Sheet1.NonEmptyRowCount - 1))
			{
				iWTable3.AddRow(true, true);
			}
			iWTable3[row3, 0].AddParagraph().AppendText((num6 + 1).ToString()).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 1].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 0].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 2].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 1].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 3].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 2].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 4].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 3].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 5].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 4].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 6].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 5].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 7].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 6].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 8].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 7].Text).ApplyCharacterFormat(characterformat);
			iWTable3[row3, 9].AddParagraph().AppendText(sprPTI_Sheet1.Cells[num6, 8].Text).ApplyCharacterFormat(characterformat);
		}
	}

	/// <summary>
	/// Writes the two schedule sheets into tables 76 and 78 of section 0, then fills the summary
	/// bookmarks and ticks one of two boxes from cboTR. It uses the same row-appending scheme as
	/// WordAMT_SI_SPI_PTI and the format passed in by the caller.
	/// </summary>
	private void WordFSI_TR(ref BookmarksNavigator bookmarkNavigator, ref global::Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref global::Syncfusion.DocIO.DLS.WordDocument document)
	{
		// When the sheet has no non-empty rows this becomes -1, and the table is left exactly as
		// it was.
		short num = checked((short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1));
		for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked(num2 + 1)))
		{
			// Sheet row n goes to table row n + 3 of table 76, with one row appended on each pass
			// except the last.
			short row = checked((short)unchecked(num2 + 3));
			IWTable iWTable = document.Sections[0].Tables[76];
			if (num2 < checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1))
			{
				iWTable.AddRow(true, true);
			}
			iWTable[row, 0].AddParagraph().AppendText((num2 + 1).ToString()).ApplyCharacterFormat(characterformat);
			// Table column 1 joins sheet columns 0 and 1 with two spaces between them. For
			// example, cells "A" and "B" become "A  B". After this, sheet column k goes to table
			// column k for k from 2 to 8.
			iWTable[row, 1].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[num2, 1].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 2].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 2].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 3].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 3].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 4].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 4].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 5].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 5].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 6].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 6].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 7].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 7].Text).ApplyCharacterFormat(characterformat);
			iWTable[row, 8].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[num2, 8].Text).ApplyCharacterFormat(characterformat);
		}
		// Table 78's rows start at index 4, so that table needs existing rows through index 4.
		short num4 = checked((short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1));
		for (short num5 = 0; num5 <= num4; num5 = checked((short)unchecked(num5 + 1)))
		{
			short row2 = checked((short)unchecked(num5 + 4));
			IWTable iWTable2 = document.Sections[0].Tables[78];
			if (num5 < checked(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1))
			{
				iWTable2.AddRow(true, true);
			}
			// Unlike the other tables, this one has no serial column. Sheet columns 0 to 5 go
			// straight into table columns 0 to 5.
			iWTable2[row2, 0].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 0].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 1].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 1].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 2].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 2].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 3].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 3].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 4].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 4].Text).ApplyCharacterFormat(characterformat);
			iWTable2[row2, 5].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[num5, 5].Text).ApplyCharacterFormat(characterformat);
		}
		// The totals are written after both tables are filled. Because they go to named bookmarks
		// rather than table positions, the rows added above do not move them.
		bookmarkNavigator.MoveToBookmark("SchTRTotal1");
		bookmarkNavigator.InsertText(txtTotTaxOnFSI.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTRTotal2");
		bookmarkNavigator.InsertText(txtTxReliefUS90A.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTR2");
		bookmarkNavigator.InsertText(txtTotIncDTAAppl.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTR3");
		bookmarkNavigator.InsertText(txtTotIncDTANotAppl.Text).ApplyCharacterFormat(characterformat);
		// Only index 0 ticks the Yes box. Every other value, including -1 when nothing is
		// selected, falls to the else branch and ticks No, so exactly one of the two bookmarks is
		// always marked.
		if (cboTR.SelectedIndex == 0)
		{
			bookmarkNavigator.MoveToBookmark("SchTRYes");
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
		}
		else
		{
			// The tick character is inserted at the bookmark itself; the box at the other bookmark
			// is left empty.
			bookmarkNavigator.MoveToBookmark("SchTRNo");
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
		}
		bookmarkNavigator.MoveToBookmark("SchTR4a");
		bookmarkNavigator.InsertText(txtTotalTaxRefund.Text).ApplyCharacterFormat(characterformat);
		bookmarkNavigator.MoveToBookmark("SchTR4b");
		bookmarkNavigator.InsertText(txtTaxReliefAY.Text).ApplyCharacterFormat(characterformat);
	}

	/// <summary>
	/// Mirrors the eligible amount into the allowable field whenever the text changes. The value is
	/// passed through a numeric parse rather than copied as text.
	/// </summary>
	private void txtEligibleAmountOfDedn_TextChanged(object sender, EventArgs e)
	{
		// Conversion.Val reads the leading number and stops at the first character it cannot
		// parse. For example, "1500abc" gives 1500, and empty or non-numeric text gives 0, so the
		// target always ends up holding a number.
		txt80DAllowable.Text = Conversions.ToString(Conversion.Val(txtEligibleAmountOfDedn.Text));
	}

	/// <summary>
	/// Opens the instructions document when the link label is clicked.
	/// </summary>
	private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
	{
		// The fixed address is passed to Process.Start, which hands it to the system to open;
		// nothing in the form is read or changed.
		Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-05/Instructions_ITR2_AY2021_22.pdf");
	}

	/// <summary>
	/// Recomputes the total of column 1 on every change to the sheet, rather than adjusting the old
	/// total by the edited cell's difference.
	/// </summary>
	private void sprOS89A_Change(object sender, ChangeEventArgs e)
	{
		// The total is reset before summing, so repeated change events never add the same rows
		// twice.
		txtOSNotified89A.Text = Conversions.ToString(0);
		short num = checked((short)(sprOS89A_Sheet1.NonEmptyRowCount - 1));
		for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked(num2 + 1)))
		{
			// The running sum is kept as text in the box and re-parsed on every pass. For example,
			// cells 100 and 250.5 give "100" and then "350.5". Empty cells add 0 through Val.
			txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS89A_Sheet1.Cells[num2, 1].Value)));
		}
	}

	/// <summary>
	/// Shows the details group box on TabPage23 and records which column's tag it was opened for
	/// before loading the sheet.
	/// </summary>
	private void sprESOP_ButtonClicked(object sender, EditorNotifyEventArgs e)
	{
		// Adding a control to another container's Controls collection moves it out of its current
		// parent, so the one group box can be shared by several tabs.
		TabPage23.Controls.Add(grbITRDetails);
		grbITRDetails.BringToFront();
		grbITRDetails.Visible = true;
		// The tag of column 5 is stored before ITRDetailsSheet is called, so the value is already
		// in place when that method runs.
		ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
		ITRDetailsSheet();
	}

	/// <summary>
	/// Same recompute-from-scratch totaling as sprOS89A_Change, here over column 7 of the sheet
	/// into the total attributed amount box.
	/// </summary>
	private void sprESOP_Change(object sender, ChangeEventArgs e)
	{
		txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
		short num = checked((short)(sprESOP_Sheet1.NonEmptyRowCount - 1));
		for (short num2 = 0; num2 <= num; num2 = checked((short)unchecked(num2 + 1)))
		{
			// Only rows up to NonEmptyRowCount - 1 are summed, and cells whose value Val cannot
			// parse add 0.
			txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprESOP_Sheet1.Cells[num2, 7].Value)));
		}
	}
}
