/*
 * Fills bookmarks and tables of a Syncfusion DocIO Word document from the form's text boxes and
 * FarPoint Spread sheets, and keeps some form totals in step when sheets change. The two Word
 * methods share one bookmark navigator, one character format and the document, all passed by ref.
 * Each method writes text at named bookmarks and grows tables, picked by position in the first
 * section, by one row per non-empty sheet row. The table positions and starting row indexes hold
 * only for a template laid out to match. The change handlers rebuild a total by summing one sheet
 * column through Conversion.Val, and a button handler shows a shared details group box.
 */
using System;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using System.Diagnostics;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
    /// <summary>
    /// Writes the AMT figures and the AMTC grid into bookmarks, then fills three repeating tables
    /// from their sheets. It moves the same navigator from bookmark to bookmark, so each InsertText
    /// lands at the bookmark just moved to. Every inserted run gets the same character format. The
    /// caller must have loaded a template that holds these bookmark names and at least 76 tables in
    /// its first section.
    /// </summary>
    private void WordAMT_SI_SPI_PTI(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref WordDocument document)
    {
			// The first four AMT values come straight from text boxes, as typed, with no numeric
			// formatting applied.
			bookmarkNavigator.MoveToBookmark("SchAMT1");
			bookmarkNavigator.InsertText(txtAMTTotInc.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT2a");
			bookmarkNavigator.InsertText(txtAMTAdj.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT3");
			bookmarkNavigator.InsertText(txtAMTTotAdj.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT4");
			bookmarkNavigator.InsertText(txtAMTJC.Text).ApplyCharacterFormat(characterformat);
			// The summary bookmarks take column 5 of rows 0, 1, 2, 20 and 21 of the AMTC sheet, so
			// that sheet must have at least 22 rows.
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
			// Rows 7 to 19 of the AMTC sheet form a grid with one bookmark per cell. The grid runs
			// column by column, 1 then 2, 3, 4 and 5. Columns 1 and 5 write every row from 7 to
			// 19. Columns 2, 3 and 4 skip row 18 and go from row 17 straight to row 19.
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
			bookmarkNavigator.MoveToBookmark("SchAMTC4B21");
			// Column 2 of the grid: rows 7 to 17 and then row 19, with no bookmark filled from row
			// 18.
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
			// Column 3 of the grid follows the same row pattern as column 2.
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
			// Column 4 of the grid uses the C-series bookmarks and again skips row 18.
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
			// Column 5 of the grid covers every row from 7 to 19, including row 18.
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
			//SchSI
			short iTSchRow = 0;
			// Schedule SI rows start at table row 2, below the template's heading rows. The
			// template already holds one blank data row there. A new row is appended only while
			// another sheet row follows, so n sheet rows add n-1 table rows. For 3 sheet rows,
			// AddRow runs twice and rows 2, 3 and 4 are filled. An empty sheet skips the loop and
			// leaves the template row blank.
			short irowNo = 0;
			for (irowNo = 0; irowNo <= sprMinorIncome_Sheet1.NonEmptyRowCount - 1; irowNo++)
			{
				iTSchRow = System.Convert.ToInt16(irowNo + 2);
				// Table 65 is looked up again on every pass, but each pass gets the same table.
				WTable tableSIncome = document.Sections[0].Tables[65] as WTable;
				if (irowNo < sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
				{ 
					// The row is appended before the current row is written, so it is ready for
					// the next pass. Rows are addressed by index, so appended rows line up with
					// sheet rows only while the data rows sit at the end of the table.
					tableSIncome.AddRow(true, true);
				}
				// Column 0 holds a 1-based serial number. Sheet columns 0 to 4 then go to table
				// columns 1 to 5. AddParagraph adds a new paragraph to the cell rather than
				// reusing one.
				tableSIncome[iTSchRow, 0].AddParagraph().AppendText(System.Convert.ToString(irowNo + 1)).ApplyCharacterFormat(characterformat);								
				tableSIncome[iTSchRow, 1].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[irowNo, 0].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 2].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[irowNo, 1].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 3].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[irowNo, 2].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 4].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[irowNo, 3].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 5].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[irowNo, 4].Text).ApplyCharacterFormat(characterformat);

			} 

// The SI totals come from the form's text boxes, not from summing the table rows written above.
bookmarkNavigator.MoveToBookmark("SchSITot1");
bookmarkNavigator.InsertText(txtSIincTot.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchSITot2");
bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchSITot3");
bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
//SchCapChargebleIT3

			short irowNo1 = 0;
			// Table 66 is filled from the IT3 sheet with the same pattern as the SI table: data
			// from row 2, one appended row per extra sheet row, and a serial number in column 0.
			// The iTSchRow variable is reused from the SI loop.
			for (irowNo1 = 0; irowNo1 <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; irowNo1++)
			{
					iTSchRow = System.Convert.ToInt16(irowNo1 + 2);
				WTable tableSIncome = document.Sections[0].Tables[66] as WTable;
				if (irowNo1 < sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
				{
					tableSIncome.AddRow(true, true);
				}
				tableSIncome[iTSchRow, 0].AddParagraph().AppendText(System.Convert.ToString(irowNo1 + 1)).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 1].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[irowNo1, 0].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 2].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[irowNo1, 1].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 3].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[irowNo1, 2].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 4].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[irowNo1, 3].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 5].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[irowNo1, 4].Text).ApplyCharacterFormat(characterformat);

			} 

			//SchSPI SchemePTI

			short irowNoPTI = 0;
			// Table 75 has one more heading row, so data starts at table row 3. It has ten
			// columns: a serial number, then sheet columns 0 to 8 in table columns 1 to 9.
			for (irowNoPTI = 0; irowNoPTI <= sprPTI_Sheet1.NonEmptyRowCount - 1; irowNoPTI++)
			{
					iTSchRow = System.Convert.ToInt16(irowNoPTI + 3);
				WTable tableSIncome = document.Sections[0].Tables[75] as WTable;
				if (irowNoPTI < sprPTI_Sheet1.NonEmptyRowCount - 1)
				{
					tableSIncome.AddRow(true, true);
				}
				tableSIncome[iTSchRow, 0].AddParagraph().AppendText(System.Convert.ToString(irowNoPTI + 1)).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 1].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 0].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 2].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 1].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 3].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 2].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 4].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 3].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 5].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 4].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 6].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 5].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 7].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 6].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 8].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 7].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 9].AddParagraph().AppendText(sprPTI_Sheet1.Cells[irowNoPTI, 8].Text).ApplyCharacterFormat(characterformat);

			} 
		}
		/// <summary>
		/// Fills the FSI and TR tables and the TR bookmarks, using the same shared navigator,
		/// format and document as the AMT method. It relies on tables 76 and 78 of the first
		/// section and on the TR bookmark names being in the template.
		/// </summary>
		private void WordFSI_TR(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref WordDocument document)
		{
			short iTSchRow = 0;
			short irowNoFSI = 0;
			// FSI rows start at table row 3 of table 76 and follow the same rule: the first data
			// row comes with the template, and each later sheet row appends one.
			for (irowNoFSI = 0; irowNoFSI <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; irowNoFSI++)
			{
					iTSchRow = System.Convert.ToInt16(irowNoFSI + 3);
				WTable tableSIncome = document.Sections[0].Tables[76] as WTable;
				if (irowNoFSI < sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
				{
					tableSIncome.AddRow(true, true);
				}
				tableSIncome[iTSchRow, 0].AddParagraph().AppendText(System.Convert.ToString(irowNoFSI + 1)).ApplyCharacterFormat(characterformat);
				// Table column 1 joins sheet columns 0 and 1 with two spaces. From here on, sheet
				// column k goes to table column k, up to column 8. For sheet cells "A" and "B",
				// the cell reads "A  B".
				tableSIncome[iTSchRow, 1].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 1].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 2].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 2].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 3].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 3].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 4].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 4].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 5].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 5].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 6].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 6].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 7].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 7].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 8].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[irowNoFSI, 8].Text).ApplyCharacterFormat(characterformat);

			} 

			// TR rows start at table row 4 of table 78. This table has no serial column, so sheet
			// columns 0 to 5 go unchanged to table columns 0 to 5.
			short irowNoTR = 0;
			for (irowNoTR = 0; irowNoTR <= sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; irowNoTR++)
			{
					iTSchRow = System.Convert.ToInt16(irowNoTR + 4);
				WTable tableSIncome = document.Sections[0].Tables[78] as WTable;
				if (irowNoTR < sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1)
				{
					tableSIncome.AddRow(true, true);
				}
				tableSIncome[iTSchRow, 0].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 0].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 1].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 1].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 2].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 2].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 3].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 3].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 4].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 4].Text).ApplyCharacterFormat(characterformat);
				tableSIncome[iTSchRow, 5].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[irowNoTR, 5].Text).ApplyCharacterFormat(characterformat);

			}

// The TR totals come from text boxes and are written after both tables are filled.
bookmarkNavigator.MoveToBookmark("SchTRTotal1");
bookmarkNavigator.InsertText(txtTotTaxOnFSI.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchTRTotal2");
bookmarkNavigator.InsertText(txtTxReliefUS90A.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchTR2");
bookmarkNavigator.InsertText(txtTotIncDTAAppl.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchTR3");
bookmarkNavigator.InsertText(txtTotIncDTANotAppl.Text).ApplyCharacterFormat(characterformat);
// Only the first combo item ticks the Yes bookmark. Any other index ticks No, including -1 when
// nothing is selected. Exactly one of the two bookmarks gets the tick mark.
if (cboTR.SelectedIndex == 0)
{
bookmarkNavigator.MoveToBookmark("SchTRYes");
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
}
else
{
bookmarkNavigator.MoveToBookmark("SchTRNo");
			bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
}

// The last two TR values are written after the yes/no tick, again from text boxes.
bookmarkNavigator.MoveToBookmark("SchTR4a");
bookmarkNavigator.InsertText(txtTotalTaxRefund.Text).ApplyCharacterFormat(characterformat);
bookmarkNavigator.MoveToBookmark("SchTR4b");
bookmarkNavigator.InsertText(txtTaxReliefAY.Text).ApplyCharacterFormat(characterformat);
}
/// <summary>
/// Mirrors the eligible deduction into the allowable field on each edit. Conversion.Val reads the
/// leading number and skips blanks, so "1 500" becomes 1500 and text with no leading number becomes
/// 0. The allowable box therefore always holds a plain number string.
/// </summary>
private void txtEligibleAmountOfDedn_TextChanged(object sender, System.EventArgs e)
		{
			var _with15 = this;
			_with15.txt80DAllowable.Text = System.Convert.ToString(Conversion.Val(_with15.txtEligibleAmountOfDedn.Text));
		}

		/// <summary>
		/// Hands a fixed web address to Process.Start, which passes it to the operating system to
		/// open.
		/// </summary>
		private void LinkLabel1_LinkClicked(System.Object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-05/Instructions_ITR2_AY2021_22.pdf");
		}
		/// <summary>
		/// Rebuilds the notified 89A total whenever the 89A sheet changes. The total is first reset
		/// to "0", then column 1 of each non-empty row is added to it. Each pass parses the running
		/// text again with Val. For rows 100 and 250, the text goes from "0" to "100" to "350". An
		/// empty sheet gives a loop bound of -1, so the total stays "0".
		/// </summary>
		private void sprOS89A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with16 = this;
			_with16.txtOSNotified89A.Text = System.Convert.ToString(0);
			var _with17 = sprOS89A_Sheet1;
			// The bound is cast to short and then compared with an int loop counter.
			var loopTo = (short)(_with17.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i++)
				_with16.txtOSNotified89A.Text = System.Convert.ToString(Conversion.Val(_with16.txtOSNotified89A.Text) + Conversion.Val(_with17.Cells[i, 1].Value));
		}

		/// <summary>
		/// Shows the ITR details group box over the ESOP tab. Adding it to TabPage23's controls
		/// moves it there from any previous parent. BringToFront keeps it above the tab's other
		/// controls. ITRDetailsTag is set from column 5's Tag before ITRDetailsSheet runs, so that
		/// call sees this sheet's tag in the shared field. A null tag becomes an empty string.
		/// </summary>
		private void sprESOP_ButtonClicked(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			TabPage23.Controls.Add(grbITRDetails);
			grbITRDetails.BringToFront();
			grbITRDetails.Visible = true;
			var _with58 = sprESOP_Sheet1;
			ITRDetailsTag = System.Convert.ToString(_with58.Columns[5].Tag);
			ITRDetailsSheet();
		}
		/// <summary>
		/// Rebuilds the attributed-tax total from column 7 of each non-empty ESOP row. It uses the
		/// same reset-then-accumulate pattern as the 89A handler, so the total is rebuilt from
		/// scratch on every change rather than adjusted by the changed cell alone.
		/// </summary>
		private void sprESOP_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			var _with59 = this;
			_with59.txtTotalTaxAttributedAmt.Text = System.Convert.ToString(0);
			var _with60 = sprESOP_Sheet1;
			var loopTo = (short)(_with60.NonEmptyRowCount - 1);
			for (int i = 0; i <= loopTo; i++)
				_with59.txtTotalTaxAttributedAmt.Text = System.Convert.ToString(Conversion.Val(_with59.txtTotalTaxAttributedAmt.Text) + Conversion.Val(_with60.Cells[i, 7].Value));
		}
	}
}
