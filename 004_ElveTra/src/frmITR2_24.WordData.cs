/*
 * Fills a Word template for one form schedule with values from this form, using Syncfusion DocIO.
 * WordVIA writes each deduction and exempt-income text box into a named bookmark, then copies the
 * non-empty rows of three spreadsheet sheets into three fixed tables of the first section. The
 * caller supplies the open template, a bookmark navigator bound to it and the character format
 * applied to every inserted run. The bookmark names and table positions must match the template's
 * layout.
 */
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR2_24
	{
		/// <summary>
		/// Each value goes in as the text box's raw Text with no parsing or formatting, so an empty
		/// box leaves its bookmark empty. The three ref parameters are only read here, never
		/// reassigned.
		/// </summary>
		private void WordVIA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			// Each MoveToBookmark/InsertText pair fills one bookmark, and the same characterformat
			// is applied to the returned text range so every inserted value looks alike.
			bookmarkNavigator.MoveToBookmark("SchVIAa");
			bookmarkNavigator.InsertText(this.txt80CAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAb");
			bookmarkNavigator.InsertText(this.txt80CCCAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAc1");
			bookmarkNavigator.InsertText(this.txt80CCD1EmployeeAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAd");
			bookmarkNavigator.InsertText(this.txt80CCD1BAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAe");
			bookmarkNavigator.InsertText(this.txt80CCD2EmployerAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAg");
			bookmarkNavigator.InsertText(this.txt80DAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAh");
			bookmarkNavigator.InsertText(this.txt80DDAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAi");
			bookmarkNavigator.InsertText(this.txt80DDBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAj");
			bookmarkNavigator.InsertText(this.txt80EAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAk");
			bookmarkNavigator.InsertText(this.txt80EEAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAl");
			bookmarkNavigator.InsertText(this.txt80GAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAm");
			bookmarkNavigator.InsertText(this.txt80GGAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAn");
			bookmarkNavigator.InsertText(this.txt80GGAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAo");
			bookmarkNavigator.InsertText(this.txt80GGCAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAp");
			bookmarkNavigator.InsertText(this.txt80QQBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAq");
			bookmarkNavigator.InsertText(this.txt80RRBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAr");
			bookmarkNavigator.InsertText(this.txt80TTAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAs");
			bookmarkNavigator.InsertText(this.txt80TTBAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAt");
			bookmarkNavigator.InsertText(this.txt80UAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("SchVIAu");
			bookmarkNavigator.InsertText(this.txtTotalDeductionAllowable.Text).ApplyCharacterFormat(characterformat);
			// These two bookmarks use their own naming pattern, unlike the SchVIA letters before
			// them, so they must exist under exactly these names in the template.
			bookmarkNavigator.MoveToBookmark("Sch80EEA");
			bookmarkNavigator.InsertText(this.txt80EEAAllowable.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80EEB");
			bookmarkNavigator.InsertText(this.txt80EEBAllowable.Text).ApplyCharacterFormat(characterformat);
			// The exempt-income bookmarks follow the same pattern as the deduction ones above.
			bookmarkNavigator.MoveToBookmark("EI1");
			bookmarkNavigator.InsertText(this.txtInterestExmptIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI31");
			bookmarkNavigator.InsertText(this.txtNetAgriIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI32");
			bookmarkNavigator.InsertText(this.txtExpenditureIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI33");
			bookmarkNavigator.InsertText(this.txtUnabsorbedAgriIncome.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI34");
			bookmarkNavigator.InsertText(this.txtGrossAgri.Text).ApplyCharacterFormat(characterformat);
			// With NonEmptyRowCount 0 the bound is -1 and the loop body never runs, so the table
			// is left as the template has it. The checked short casts throw on counts above 32768
			// rather than wrapping.
			var loopTo = checked((short)(this.sprEIagri_Sheet1.NonEmptyRowCount - 1));
			for (var i = (short)0; i <= loopTo; i = checked((short)(i + 1)))
			{
				// Spreadsheet row i goes to table row i + 1, leaving table row 0 untouched.
				short rowIndex = (short)(i + 1);
				// Table 69 is located by its position among all tables in the first section.
				// Adding rows does not change how many tables there are, so this index stays valid
				// on every pass.
				var oTable = document.Sections[0].Tables[69];
				// A row is added on every pass except the last, so n spreadsheet rows add n - 1
				// table rows. Example with 3 rows: passes 0 and 1 each add a row, and pass 2 adds
				// none. That fills rows 1, 2 and 3, which works only if the template table already
				// holds rows 0 and 1.
				if (i < checked((short)(this.sprEIagri_Sheet1.NonEmptyRowCount - 1)))
				{
					oTable.AddRow(true, true);
				}

				// AddParagraph appends to the cell, so any text already in that template cell
				// stays and the new value appears below it. Column 0 gets a 1-based serial number.
				oTable[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				// Spreadsheet columns 0 and 1 are joined with one space into a single cell. If
				// both are empty, the cell still gets that space.
				oTable[rowIndex, 1].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[i, 0].Text + " " + this.sprEIagri_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 2].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 3].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 4].AddParagraph().AppendText(this.sprEIagri_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
			}

			var loopTo1 = checked((short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			for (var i = (short)0; i <= loopTo1; i = checked((short)(i + 1)))
			{
				short rowIndex = (short)(i + 1);
				// Same row-filling scheme as above, for table 71 and three spreadsheet columns.
				var oTable = document.Sections[0].Tables[71];
				if (i < checked((short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)))
				{
					oTable.AddRow(true, true);
				}

				oTable[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 1].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 2].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 3].AddParagraph().AppendText(this.sprOtherExemptDetails_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
			}

			var loopTo2 = checked((short)(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1));
			for (var i = (short)0; i <= loopTo2; i = checked((short)(i + 1)))
			{
				short rowIndex = (short)(i + 1);
				// Same scheme again for table 73, which takes seven cells per row.
				var oTable = document.Sections[0].Tables[73];
				if (i < checked((short)(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)))
				{
					oTable.AddRow(true, true);
				}

				oTable[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 1].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 2].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				// Spreadsheet columns 2 and 3 are joined with a space into table column 3. Every
				// later spreadsheet column keeps its own index in the table.
				oTable[rowIndex, 3].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 2].Text + " " + this.sprEmtDTAA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 4].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 5].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				oTable[rowIndex, 6].AddParagraph().AppendText(this.sprEmtDTAA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
			}

			// These last two bookmarks are filled after the tables. Bookmark lookup is by name, so
			// the order of these writes does not change where the text lands.
			bookmarkNavigator.MoveToBookmark("EI6");
			bookmarkNavigator.InsertText(this.txtExemptPass.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("EI7");
			bookmarkNavigator.InsertText(this.txtISchEITotal.Text).ApplyCharacterFormat(characterformat);
		}
	}
}
