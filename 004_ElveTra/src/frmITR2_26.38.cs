/*
 * Copies the contents of five spreadsheet grids and a set of text boxes on the form into a Word
 * document built with Syncfusion DocIO. For each grid, the method walks its non-empty rows, grows
 * a table in the document's first section by one row for each extra grid row, and writes a serial
 * number and the grid's cell texts into that row. After each grid it moves a bookmark navigator to
 * named bookmarks and inserts the matching text box values there. Tables are found by their
 * position in the section, and every inserted text run gets the one character format passed in by
 * the caller.
 */
namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The three arguments are passed by reference but only read here. The document must
		/// already hold, in its first section, tables at positions 52, 54, 56, 58 and 61, each with
		/// at least four rows, because writing starts at row 3. It must also contain every bookmark
		/// named below.
		/// </summary>
		private void Word80G_GGA(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
		{
			// The bound is NonEmptyRowCount - 1 converted to short. A grid with no non-empty rows
			// gives -1, so the loop body never runs and the template's data row stays blank. A
			// count above 32768 makes Convert.ToInt16 throw OverflowException.
			for (short i = 0; i <= System.Convert.ToInt16(this.spr80GA_Sheet1.NonEmptyRowCount - 1); i = System.Convert.ToInt16(unchecked(i + 1)))
			{
				// Data goes from row 3 onward, so rows 0 to 2 of the template table are never
				// touched.
				short rowIndex = System.Convert.ToInt16(i + 3);
				// The table is picked by its index in the section. Adding or removing a table
				// ahead of it in the template would make this write into a different table.
				Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[52];
				// The template supplies the first data row, so a row is appended on every pass but
				// the last. With three grid rows, i=0 appends and writes row 3, i=1 appends and
				// writes row 4, and i=2 appends nothing and writes row 5, which matches the table
				// size exactly.
				if (i < System.Convert.ToInt16(this.spr80GA_Sheet1.NonEmptyRowCount - 1))
				{
					table.AddRow(true, true);
				}
				// Column 0 gets a 1-based serial number. AddParagraph adds a new paragraph to the
				// cell, so any paragraph the cell already had stays in front of the text.
				table[rowIndex, 0].AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				// Grid cells 0 to 4 are joined into one cell with two spaces between them. Empty
				// grid cells still leave their separators, so the result can have runs of spaces.
				table[rowIndex, 1].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 0].Text + "  " + this.spr80GA_Sheet1.Cells[i, 1].Text + "  " + this.spr80GA_Sheet1.Cells[i, 2].Text + "  " + this.spr80GA_Sheet1.Cells[i, 3].Text + "  " + this.spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				// From here on, grid cells 5 to 11 map to table columns 2 to 8, a fixed offset of
				// three.
				table[rowIndex, 2].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 3].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 4].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 5].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 6].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 7].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 8].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			}
			// InsertText writes at the navigator's current position, so each MoveToBookmark must
			// come right before its insert. Swapping the order would put a value under the wrong
			// bookmark. These four values come straight from text boxes and are not computed from
			// the grid.
			bookmarkNavigator.MoveToBookmark("Sch80GACash");
			bookmarkNavigator.InsertText(this.txtCashDonationA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GAOth");
			bookmarkNavigator.InsertText(this.txtOthDonationA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GADonTot");
			bookmarkNavigator.InsertText(this.txtAmtDonationA.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GAelgTot");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationA.Text).ApplyCharacterFormat(characterformat);
			// Same pattern as above for the second grid, written into table 54 with the same
			// column layout.
			for (short i = 0; i <= System.Convert.ToInt16(this.spr80GB_Sheet1.NonEmptyRowCount - 1); i = System.Convert.ToInt16(unchecked(i + 1)))
			{
				short rowIndex = System.Convert.ToInt16(i + 3);
				Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[54];
				if (i < System.Convert.ToInt16(this.spr80GB_Sheet1.NonEmptyRowCount - 1))
				{
					table.AddRow(true, true);
				}
				table[rowIndex, 0].AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				table[rowIndex, 1].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 0].Text + "  " + this.spr80GB_Sheet1.Cells[i, 1].Text + "  " + this.spr80GB_Sheet1.Cells[i, 2].Text + "  " + this.spr80GB_Sheet1.Cells[i, 3].Text + "  " + this.spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 2].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 3].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 4].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 5].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 6].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 7].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 8].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("Sch80GBCash");
			bookmarkNavigator.InsertText(this.txtCashDonationB.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GBOth");
			bookmarkNavigator.InsertText(this.txtOthDonationB.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GBDonTot");
			bookmarkNavigator.InsertText(this.txtAmtDonationB.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GBelgTot");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationB.Text).ApplyCharacterFormat(characterformat);
			// Same pattern for the third grid, written into table 56.
			for (short i = 0; i <= System.Convert.ToInt16(this.spr80GC_Sheet1.NonEmptyRowCount - 1); i = System.Convert.ToInt16(unchecked(i + 1)))
			{
				short rowIndex = System.Convert.ToInt16(i + 3);
				Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[56];
				if (i < System.Convert.ToInt16(this.spr80GC_Sheet1.NonEmptyRowCount - 1))
				{
					table.AddRow(true, true);
				}
				table[rowIndex, 0].AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				table[rowIndex, 1].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 0].Text + "  " + this.spr80GC_Sheet1.Cells[i, 1].Text + "  " + this.spr80GC_Sheet1.Cells[i, 2].Text + "  " + this.spr80GC_Sheet1.Cells[i, 3].Text + "  " + this.spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 2].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 3].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 4].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 5].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 6].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 7].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 8].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("Sch80GCCash");
			bookmarkNavigator.InsertText(this.txtCashDonationC.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GCOth");
			bookmarkNavigator.InsertText(this.txtOthDonationC.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GCDonTot");
			bookmarkNavigator.InsertText(this.txtAmtDonationC.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GCelgTot");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationC.Text).ApplyCharacterFormat(characterformat);
			// Same pattern for the fourth grid, written into table 58, whose rows carry one more
			// column than the previous three.
			for (short i = 0; i <= System.Convert.ToInt16(this.spr80GD_Sheet1.NonEmptyRowCount - 1); i = System.Convert.ToInt16(unchecked(i + 1)))
			{
				short rowIndex = System.Convert.ToInt16(i + 3);
				Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[58];
				if (i < System.Convert.ToInt16(this.spr80GD_Sheet1.NonEmptyRowCount - 1))
				{
					table.AddRow(true, true);
				}
				table[rowIndex, 0].AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				table[rowIndex, 1].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 0].Text + "  " + this.spr80GD_Sheet1.Cells[i, 1].Text + "  " + this.spr80GD_Sheet1.Cells[i, 2].Text + "  " + this.spr80GD_Sheet1.Cells[i, 3].Text + "  " + this.spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 2].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 3].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 4].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 5].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 6].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 7].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 8].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
				// Grid cell 12 goes to column 9, so table 58 needs ten columns or this indexer
				// fails.
				table[rowIndex, 9].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
			}
			bookmarkNavigator.MoveToBookmark("Sch80GDCash");
			bookmarkNavigator.InsertText(this.txtCashDonationd.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GDOth");
			bookmarkNavigator.InsertText(this.txtOthDonationD.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GDDonTot");
			bookmarkNavigator.InsertText(this.txtAmtDonationD.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GDelgTot");
			bookmarkNavigator.InsertText(this.txtELgAmtDonationD.Text).ApplyCharacterFormat(characterformat);
			// These four bookmarks take the combined totals, read from their own text boxes rather
			// than summed here from the four groups above.
			bookmarkNavigator.MoveToBookmark("Sch80GCash");
			bookmarkNavigator.InsertText(this.txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GOth");
			bookmarkNavigator.InsertText(this.txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GTotDontn");
			bookmarkNavigator.InsertText(this.txtTotalDonations.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GelgTot");
			bookmarkNavigator.InsertText(this.txtTotalElgDonation.Text).ApplyCharacterFormat(characterformat);
			// The fifth grid fills table 61 with a different column layout from the first four.
			// The row growth and row-3 start work the same way.
			for (short i = 0; i <= System.Convert.ToInt16(this.spr80GGA_Sheet1.NonEmptyRowCount - 1); i = System.Convert.ToInt16(unchecked(i + 1)))
			{
				short rowIndex = System.Convert.ToInt16(i + 3);
				Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[61];
				if (i < System.Convert.ToInt16(this.spr80GGA_Sheet1.NonEmptyRowCount - 1))
				{
					table.AddRow(true, true);
				}
				table[rowIndex, 0].AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
				// Column 1 gets grid cell 0 on its own, and column 2 joins cells 1 to 5 with
				// two-space separators.
				table[rowIndex, 1].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 2].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 1].Text + "  " + this.spr80GGA_Sheet1.Cells[i, 2].Text + "  " + this.spr80GGA_Sheet1.Cells[i, 3].Text + "  " + this.spr80GGA_Sheet1.Cells[i, 4].Text + "  " + this.spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 3].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 4].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				// Columns 5 to 7 take grid cells 8 to 10, so this table is filled only up to
				// column 7.
				table[rowIndex, 5].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 6].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				table[rowIndex, 7].AddParagraph().AppendText(this.spr80GGA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
			}
			// The fifth grid's four summary values go to their bookmarks after its rows, in the
			// same move-then-insert order used for the other groups.
			bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
			bookmarkNavigator.InsertText(this.txt80GGACash.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
			bookmarkNavigator.InsertText(this.txt80GGAOthMode.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
			bookmarkNavigator.InsertText(this.txt80GGADonation.Text).ApplyCharacterFormat(characterformat);
			bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
			bookmarkNavigator.InsertText(this.txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterformat);
		}
	}
}
