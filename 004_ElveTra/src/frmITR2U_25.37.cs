/*
 * Copies figures from the form's text boxes, combo box and spreadsheet sheets into a Word template
 * held in a Syncfusion DocIO WordDocument. Single values go to named bookmarks through the shared
 * BookmarksNavigator, and each InsertText lands at whichever bookmark was moved to just before it.
 * Repeating sheet rows go into tables looked up by position in the first section (indexes 65, 66,
 * 75, 76 and 78), each grown one row at a time. Both methods take the same navigator, character
 * format and document, and every inserted run gets that same character format.
 */
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Data.OleDb;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_25
	{
		/// <summary>
		/// Fills the schedule bookmarks from four text boxes and many cells of sprSchAMTC_Sheet1.
		/// It then writes three variable-length tables from sprMinorIncome_Sheet1,
		/// sprIncChargebleIT3_Sheet1 and sprPTI_Sheet1, with three more bookmark totals between the
		/// first and second tables. If a bookmark name is missing from the template, the InsertText
		/// that follows has no valid target, so names here and in the template must match exactly.
		/// </summary>
		private void WordAMT_SI_SPI_PTI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// Each MoveToBookmark must come before its InsertText. Swapping a pair would write the
			// value into the previous bookmark's position.
			bookmarkNavigator.MoveToBookmark("SchAMT1");
			bookmarkNavigator.InsertText(txtAMTTotInc.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT2a");
			bookmarkNavigator.InsertText(txtAMTAdj.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT3");
			bookmarkNavigator.InsertText(txtAMTTotAdj.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchAMT4");
			bookmarkNavigator.InsertText(txtAMTJC.Text).ApplyCharacterFormat(characterformat);
			// Only column 5 supplies the top values: rows 0, 1 and 2 go to SchAMTC1 to SchAMTC3,
			// and rows 20 and 21 go to SchAMTC5 and SchAMTC6. Rows 3 to 6 of the sheet are not
			// read anywhere in this method.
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
			// Column 1, rows 7 to 19, maps to bookmarks whose names do not follow row order. Rows
			// 7 to 12 go to B11 to B16, then rows 13 and 14 to B19 and B20, row 15 to B40, rows 16
			// and 17 to B123 and B124, and rows 18 and 19 to B17 and B18. Changing a sheet row
			// therefore means checking this mapping by name, not by sequence.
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
			// Column 2 takes rows 7 to 17 and row 19, but not row 18. Row 19 goes to SchAMTC4B28,
			// which is written after the row 17 bookmark. Columns 3 and 4 below skip row 18 in the
			// same way.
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
			// Column 4's bookmarks mostly use the "C" naming, but row 15 goes to SchAMTC4B44. As
			// in the other columns, rows 16 and 17 use the shorter SchAMTCC23 and SchAMTCC24
			// names.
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
			// Column 5 covers every row from 7 to 19, including row 18, which goes to SchAMTC4D9.
			// Row 19 goes to SchAMTC4D10.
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
			// Writes one table row per row reported by NonEmptyRowCount. With a count of 0 the
			// upper bound is -1, so the loop body never runs and the template table is left
			// untouched. The counter is a short, so the count must fit in that range.
			for (short i1 = 0, loopTo = (short)(sprMinorIncome_Sheet1.NonEmptyRowCount - 1); i1 <= loopTo; i1++)
			{
				// The data rows start at table row 2, which leaves rows 0 and 1 of the template
				// table as its header. Example: sheet row 0 goes to table row 2, and sheet row 3
				// goes to table row 5.
				var a1 = System.Convert.ToInt16(i1 + 2);
				// Tables are found by their position in the first section. Adding or removing a
				// table earlier in the template shifts this index and sends the data to the wrong
				// table.
				IWTable objtable = document.Sections[0].Tables[65];
				// The template is expected to already hold one data row. A new row is added before
				// writing every row except the last, so n sheet rows produce exactly n data rows.
				// Example with 3 rows: i=0 adds row 3 and writes row 2, i=1 adds row 4 and writes
				// row 3, and i=2 adds nothing and writes row 4.
				if (i1 < sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
				{
					// AddRow is called before the cell at row a1 is written. For the final sheet
					// row, the existing last table row is used instead of adding one.
					objtable.AddRow(true, true);
				}
				((WTextBody)objtable[a1, 0]).AddParagraph().AppendText(Convert.ToString(i1 + 1)).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 1]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 2]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 3]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 4]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 5]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 6]).AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[i1, 5].Text).ApplyCharacterFormat(characterformat);
			}
			// These three totals are bookmark values, not table rows. The second table loop starts
			// only after they are written.
			bookmarkNavigator.MoveToBookmark("SchSITot1");
			bookmarkNavigator.InsertText(txtSIincTot.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchSITot2");
			bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchSITot3");
			bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
			// Works the same way as the previous loop, against table 66. Column 0 gets a 1-based
			// serial number (i + 1), and sheet columns 0 to 4 fill table columns 1 to 5. Each cell
			// gets a new paragraph appended to its body rather than having its contents replaced.
			for (short i = 0, loopTo1 = (short)(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
			{
				// Table 66 also has two header rows, so sheet row i goes to table row i + 2.
				var a = System.Convert.ToInt16(i + 2);
				IWTable objtable = document.Sections[0].Tables[66];
				if (i < sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
				{
					objtable.AddRow(true, true);
				}
				((WTextBody)objtable[a, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 1]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 2]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 3]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 4]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 5]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			}
			// Table 75 takes nine sheet columns (0 to 8) into table columns 1 to 9, after the
			// serial number in column 0.
			for (short i = 0, loopTo2 = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i++)
			{
				// Here the offset is 3, so this template table has three rows above its first data
				// row. Sheet row 0 goes to table row 3.
				var a = System.Convert.ToInt16(i + 3);
				IWTable objtable = document.Sections[0].Tables[75];
				if (i < sprPTI_Sheet1.NonEmptyRowCount - 1)
				{
					objtable.AddRow(true, true);
				}
				((WTextBody)objtable[a, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 1]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 2]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 3]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 4]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 5]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 6]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 7]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 8]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 9]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			}
		}

		/// <summary>
		/// Fills two tables, from sprITR2SchdFSI_Sheet1 and sprITR2SchdTR_Sheet1, then writes the
		/// tax totals and a tick mark chosen by cboTR. It follows the same rules as
		/// WordAMT_SI_SPI_PTI: positional table indexes, a template holding one data row, and a new
		/// row added before every sheet row except the last.
		/// </summary>
		private void WordFSI_TR(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// Unlike the other tables, column 1 here joins sheet cells 0 and 1 with two spaces
			// between them. Sheet columns 2 to 8 then fill table columns 2 to 8 one-for-one.
			for (short i = 0, loopTo = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
			{
				// Table 76 has three rows before its data, so sheet row 0 is written to table row
				// 3.
				var a = System.Convert.ToInt16(i + 3);
				IWTable objtable = document.Sections[0].Tables[76];
				if (i < sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
				{
					objtable.AddRow(true, true);
				}
				((WTextBody)objtable[a, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 1]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 2]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 3]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 4]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 5]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 6]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 7]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a, 8]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
			}
			// Declared outside the loop but assigned fresh on each pass, before any use. Its value
			// after the loop is not read.
			short a1 = 0;
			// This table has no serial-number column. Sheet columns 0 to 5 go straight into table
			// columns 0 to 5.
			for (short i = 0, loopTo1 = (short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
			{
				// Table 78 starts its data at row 4 (four rows above it), so sheet row 2 is
				// written to table row 6.
				a1 = System.Convert.ToInt16(i + 4);
				// Index 78 skips index 77, which this code never touches. The template's table
				// order must keep 76 and 78 in these positions.
				IWTable objtable = document.Sections[0].Tables[78];
				if (i < sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1)
				{
					objtable.AddRow(true, true);
				}
				((WTextBody)objtable[a1, 0]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 1]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 2]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 3]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 4]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				((WTextBody)objtable[a1, 5]).AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
			}
			// These four bookmark values are written after both tables are filled. Their text
			// comes from the form's text boxes unchanged, with no formatting or checks.
			bookmarkNavigator.MoveToBookmark("SchTRTotal1");
			bookmarkNavigator.InsertText(txtTotTaxOnFSI.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTRTotal2");
			bookmarkNavigator.InsertText(txtTxReliefUS90A.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTR2");
			bookmarkNavigator.InsertText(txtTotIncDTAAppl.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTR3");
			bookmarkNavigator.InsertText(txtTotIncDTANotAppl.Text).ApplyCharacterFormat(characterformat);
			// Index 0 puts the tick at SchTRYes. Every other index, including -1 when nothing is
			// selected, puts it at SchTRNo. Exactly one of the two bookmarks therefore always
			// receives the mark.
			if (cboTR.SelectedIndex == 0)
			{
				bookmarkNavigator.MoveToBookmark("SchTRYes");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			else
			{
				// Because no selection falls into this branch, an unset combo box reads as "No" in
				// the output document.
				bookmarkNavigator.MoveToBookmark("SchTRNo");
				bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
			}
			// The final two values go to SchTR4a and SchTR4b after the tick mark, using the same
			// navigator and character format as every earlier insert.
			bookmarkNavigator.MoveToBookmark("SchTR4a");
			bookmarkNavigator.InsertText(txtTotalTaxRefund.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchTR4b");
			bookmarkNavigator.InsertText(txtTaxReliefAY.Text).ApplyCharacterFormat(characterformat);
		}
	}
}
