/*
 * Fills the capital gains part of a Word return template, held in a Syncfusion DocIO document,
 * from form data: DataTables, FarPoint Spread sheets, text boxes and double fields. The single
 * method first writes repeating rows into tables of section 0, each picked by a fixed index, and
 * grows each table with AddRow so every source row gets its own document row. It then moves to
 * named bookmarks one by one and inserts single values, plus a tick mark chosen by a Yes/No/NA
 * cell. Every piece of text it writes gets the character format the caller passes in. The loop
 * counters i and j are class members rather than locals, so each loop resets them before use and
 * leaves them at their last values.
 */
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		/// <summary>
		/// Writes capital gains rows and totals into the caller's document and returns nothing; it
		/// only changes the objects it is handed and never reassigns any of the three ref
		/// parameters. The document must be the template whose first section has tables at indices
		/// 59, 61, 65, 67, 69, 73, 75, 76, 77, 79 and 81, each with the header rows the offsets
		/// below skip, and it must have every bookmark named further down. The navigator has to be
		/// positioned on this same document, because every bookmark insert goes wherever it points.
		/// </summary>
		private void WordCG(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
		{
			//Short Term
			if (dtSTCG_Land.Rows.Count > 0)
			{
				// The row count minus one is worked out as a double and rounded back to int, which
				// gives the same value as Count - 1: for 3 rows loopTo is 2, so i runs 0, 1, 2.
				int loopTo = (int)Math.Round(unchecked(dtSTCG_Land.Rows.Count - 1d));
				// i is a class member, so any other code that changed it while this loop runs
				// would shift which source row is paired with which table row.
				for (i = 0; i <= loopTo; i = unchecked(i + 1))
				{
					// Row 0 of this table is its header, so source row i goes to table row i + 1
					// and data row 0 lands in table row 1.
					j = unchecked(i + 1);
					// The table is found by its position among all tables in section 0, so the
					// template's table order decides which table this is. Adding rows does not
					// change how many tables there are, so the fixed indices used by the later
					// loops stay valid.
					var table = document.Sections[0].Tables[59];
					// A row is appended on every pass but the last, so the table gains Count - 1
					// rows and the template must already have one empty data row. With 3 source
					// rows: pass 0 appends row 2 and fills row 1, pass 1 appends row 3 and fills
					// row 2, and pass 2 fills row 3 without appending.
					if (i < unchecked(dtSTCG_Land.Rows.Count - 1d))
					{
						// AddRow appends at the end of the table, so the data rows stay together
						// after the header and the row the next pass writes to already exists.
						table.AddRow();
					}

					// Each cell is cast to WTextBody so AddParagraph can be called on it, which
					// puts the text in a new paragraph after whatever the cell already holds
					// instead of replacing it.
					var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
					// Column 0 gets the 1-based serial i + 1, not a value from the DataTable, so
					// the document numbers rows 1, 2, 3 whatever the data holds.
					Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
					// DataTable columns Col1 to Col9 map one to one onto table columns 1 to 9. A
					// DBNull value prints as an empty string through ToString, while a column name
					// missing from the DataTable throws.
					Paragraph1.AppendText(dtSTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
					Paragraph2.AppendText(dtSTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
					Paragraph3.AppendText(dtSTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
					Paragraph4.AppendText(dtSTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
					Paragraph5.AppendText(dtSTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
					Paragraph6.AppendText(dtSTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
					Paragraph7.AppendText(dtSTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
					Paragraph8.AppendText(dtSTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph9 = ((WTextBody)table[j, 9]).AddParagraph();
					Paragraph9.AppendText(dtSTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
				}
			}

            // Deemed STCG
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                // Same sizing as the block above: for 2 deemed rows loopTo is 1 and the guard
                // above skips the block when there are none.
                int loopTo = (int)Math.Round(unchecked(dtSTCG_DeemedCG.Rows.Count - 1d));
                for (i = 0; i <= loopTo; i = unchecked(i + 1))
                {
                    // This table has two header rows, so data starts at table row 2: source row 0
                    // goes to row 2 and source row 1 to row 3.
                    j = unchecked(i + 2);
                    // Table 61, again found by its position in the template's first section.
                    var table = document.Sections[0].Tables[61];
                    // The spare-row rule holds here too, so the template needs one empty data row
                    // at index 2 before the first pass.
                    if (i < unchecked(dtSTCG_DeemedCG.Rows.Count - 1d))
                    {
						table.AddRow();
                    }

                    // Writing starts at table column 3, not 0: the serial goes to column 3 and
                    // Col1 to Col5 go to columns 4 to 8. Columns 0 to 2 of each row are not
                    // written by this loop.
                    var Paragraph0 = ((WTextBody)table[j, 3]).AddParagraph();
					Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph1 = ((WTextBody)table[j, 4]).AddParagraph();
					Paragraph1.AppendText(dtSTCG_DeemedCG.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph2 = ((WTextBody)table[j, 5]).AddParagraph();
					Paragraph2.AppendText(dtSTCG_DeemedCG.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph3 = ((WTextBody)table[j, 6]).AddParagraph();
					Paragraph3.AppendText(dtSTCG_DeemedCG.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph4 = ((WTextBody)table[j, 7]).AddParagraph();
					Paragraph4.AppendText(dtSTCG_DeemedCG.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph5 = ((WTextBody)table[j, 8]).AddParagraph();
					Paragraph5.AppendText(dtSTCG_DeemedCG.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
                }
            }

            //Long Term
            if (dtLTCG_Land.Rows.Count > 0)
			{
				// Same layout as the short-term land table: one header row, serial in column 0 and
				// Col1 to Col9 in columns 1 to 9.
				int loopTo = (int)Math.Round(unchecked(dtLTCG_Land.Rows.Count - 1d));
				for (i = 0; i <= loopTo; i = unchecked(i + 1))
				{
					j = unchecked(i + 1);
					// Table 65; like the others, its meaning depends only on where it sits among
					// the template's tables.
					var table = document.Sections[0].Tables[65];
					// One row is appended ahead of each fill except the last, so the table ends
					// with exactly one data row per source row.
					if (i < unchecked(dtLTCG_Land.Rows.Count - 1d))
					{
						table.AddRow();
					}

					var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
					Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
					Paragraph1.AppendText(dtLTCG_Land.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
					Paragraph2.AppendText(dtLTCG_Land.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
					Paragraph3.AppendText(dtLTCG_Land.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
					Paragraph4.AppendText(dtLTCG_Land.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
					Paragraph5.AppendText(dtLTCG_Land.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
					Paragraph6.AppendText(dtLTCG_Land.Rows[i]["Col6"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
					Paragraph7.AppendText(dtLTCG_Land.Rows[i]["Col7"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
					Paragraph8.AppendText(dtLTCG_Land.Rows[i]["Col8"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph9 = ((WTextBody)table[j, 9]).AddParagraph();
					Paragraph9.AppendText(dtLTCG_Land.Rows[i]["Col9"].ToString()).ApplyCharacterFormat(characterformat);
				}
			}

            // Deemed LTCG
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
	            // Skipped entirely when the deemed long-term DataTable is empty; otherwise i runs
	            // from 0 to Count - 1.
	            int loopTo = (int)Math.Round(unchecked(dtLTCG_DeemedInc.Rows.Count - 1d));
	            for (i = 0; i <= loopTo; i = unchecked(i + 1))
	            {
		            // One header row here, so source row i fills table row i + 1.
		            j = unchecked(i + 1);
					// Table 67; the template needs one empty data row at index 1 for the first
					// pass.
					var table = document.Sections[0].Tables[67];
					if (i < unchecked(dtLTCG_DeemedInc.Rows.Count - 1d))
		            {
						table.AddRow();
		            }

					// This table is written from column 1: the serial lands in column 1 and Col1
					// to Col5 in columns 2 to 6, so column 0 is not written.
					var Paragraph0 = ((WTextBody)table[j, 1]).AddParagraph();
					Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph1 = ((WTextBody)table[j, 2]).AddParagraph();
					Paragraph1.AppendText(dtLTCG_DeemedInc.Rows[i]["Col1"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph2 = ((WTextBody)table[j, 3]).AddParagraph();
					Paragraph2.AppendText(dtLTCG_DeemedInc.Rows[i]["Col2"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph3 = ((WTextBody)table[j, 4]).AddParagraph();
					Paragraph3.AppendText(dtLTCG_DeemedInc.Rows[i]["Col3"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph4 = ((WTextBody)table[j, 5]).AddParagraph();
					Paragraph4.AppendText(dtLTCG_DeemedInc.Rows[i]["Col4"].ToString()).ApplyCharacterFormat(characterformat);
					var Paragraph5 = ((WTextBody)table[j, 6]).AddParagraph();
					Paragraph5.AppendText(dtLTCG_DeemedInc.Rows[i]["Col5"].ToString()).ApplyCharacterFormat(characterformat);
	            }
            }
			//Deduction on Reinvestment - Long Term
			int loopTo1 = (int)Math.Round(unchecked(sprDeduct9_Sheet1.NonEmptyRowCount - 1d));
            // Sheet rows are counted with NonEmptyRowCount, and this loop has no Count > 0 guard:
            // with no non-empty rows loopTo1 is -1, the body never runs and the template's empty
            // data row stays blank. Sheet rows 0 to NonEmptyRowCount - 1 are read in order.
            for (i = 0; i <= loopTo1; i = checked(i + 1))
            {
                // Two header rows, so sheet row 0 goes to table row 2 and sheet row 4 to table row
                // 6.
                j = unchecked(i + 2);
                // Table 69; the template must hold one empty data row at index 2.
                var table = document.Sections[0].Tables[69];
				// The bound is read from the sheet again on each pass instead of reusing loopTo1;
				// it matches as long as the sheet does not change while the loop runs.
				if (i < unchecked(sprDeduct9_Sheet1.NonEmptyRowCount - 1d))
                {
					table.AddRow();
                }

                // The serial again comes from the loop, not the sheet, so numbering starts at 1 in
                // the document whatever the grid shows.
                var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
				Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
				// Values are taken from the sheet cells' Text, so they appear as the grid displays
				// them rather than as raw values.
				Paragraph1.AppendText(sprDeduct9_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph2.AppendText(sprDeduct9_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
				// Sheet columns 2 and 3 are joined with one space into table column 3, so sheet
				// values "A" and "B" print as "A B", and two empty cells leave a lone space. From
				// here on, table column c holds sheet column c.
				Paragraph3.AppendText(sprDeduct9_Sheet1.Cells[i, 2].Text + " " + sprDeduct9_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph4.AppendText(sprDeduct9_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
				Paragraph5.AppendText(sprDeduct9_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph6.AppendText(sprDeduct9_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
				Paragraph7.AppendText(sprDeduct9_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
				Paragraph8.AppendText(sprDeduct9_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				var Paragraph9 = ((WTextBody)table[j, 9]).AddParagraph();
				Paragraph9.AppendText(sprDeduct9_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
            }

            //Deduction u/s 54D
            int loopTo2 = (int)Math.Round(unchecked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1d));
            // Same pattern for the 54D sheet: no guard is needed, because a count of 0 gives a
            // bound of -1 and the loop body is skipped.
            for (i = 0; i <= loopTo2; i = checked(i + 1))
            {
                // Two header rows, so sheet row i goes to table row i + 2.
                j = unchecked(i + 2);
                // Table 73 must start with one empty data row at index 2; rows after it are
                // appended as the loop goes.
                var table = document.Sections[0].Tables[73];
                if (i < unchecked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1d))
                {
					table.AddRow();
                }

                // Table columns 1 to 4 take sheet columns 0 to 3, one column over, after the
                // serial in column 0.
                var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
				Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
				Paragraph1.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph2.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
				Paragraph3.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph4.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
				// Sheet column 4 is not copied into table column 5: columns 5 to 7 take sheet
				// columns 5 to 7, and sheet column 4 is written last, into table column 8.
				Paragraph5.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph6.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
				Paragraph7.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
				// This cell receives sheet column 4, completing the reorder that moves that column
				// to the end of the row in the document.
				Paragraph8.AppendText(sprCGDeduction54D_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            //Deduction on Investment in Eligible Capital Gains 54EC
            int loopTo3 = (int)Math.Round(unchecked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1d));
            // Same sizing for the 54EC sheet; with no non-empty rows nothing is written and no row
            // is added.
            for (i = 0; i <= loopTo3; i = checked(i + 1))
            {
                // Two header rows again, so sheet row 0 lands in table row 2.
                j = unchecked(i + 2);
                // Table 75 is only four columns wide in use here: serial plus sheet columns 0 to
                // 3.
                var table = document.Sections[0].Tables[75];
                if (i < unchecked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1d))
                {
					table.AddRow();
                }

                // Only sheet columns 0 to 3 are copied, into table columns 1 to 4 after the
                // serial; any further sheet columns are not written.
                var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
				Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
				Paragraph1.AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph2.AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
				Paragraph3.AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph4.AppendText(sprCGDeduction54EC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            }

            //Deduction u/s 54G
            int loopTo4 = (int)Math.Round(unchecked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1d));
            // Same loop shape for the 54G sheet; i is reset to 0, so the value left by the
            // previous loop does not matter.
            for (i = 0; i <= loopTo4; i = checked(i + 1))
            {
                // Two header rows, so sheet row i goes to table row i + 2.
                j = unchecked(i + 2);
                // Tables 76 and 77 are next to each other in section 0, so adding or removing a
                // table between them in the template would change which sheet fills which.
                var table = document.Sections[0].Tables[76];
                if (i < unchecked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1d))
                {
	                table.AddRow();
                }

                // Serial in column 0, then sheet columns 0 to 3 in table columns 1 to 4.
                var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
				Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
				Paragraph1.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph2.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
				Paragraph3.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph4.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
				// Same reorder as the 54D table: table columns 5 to 7 take sheet columns 5 to 7
				// and sheet column 4 goes to table column 8 below.
				Paragraph5.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph6.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
				Paragraph7.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
				Paragraph8.AppendText(sprCGDeduction54G_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            //Deduction u/s 54GA
            int loopTo6 = (int)Math.Round(unchecked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1d));
            // The 54GA sheet is written the same way as the 54G sheet, into the next table.
            for (i = 0; i <= loopTo6; i = checked(i + 1))
            {
                // Two header rows, so sheet row 0 goes to table row 2.
                j = unchecked(i + 2);
                // Table 77 must have one empty data row at index 2 for the first pass.
                var table = document.Sections[0].Tables[77];
                if (i < unchecked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1d))
                {
					table.AddRow();
                }

                // Serial in column 0 and sheet columns 0 to 3 in table columns 1 to 4, as in the
                // 54G table.
                var Paragraph0 = ((WTextBody)table[j, 0]).AddParagraph();
				Paragraph0.AppendText(unchecked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 1]).AddParagraph();
				Paragraph1.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph2.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 3]).AddParagraph();
				Paragraph3.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph4.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph5 = ((WTextBody)table[j, 5]).AddParagraph();
				Paragraph5.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				var Paragraph6 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph6.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				var Paragraph7 = ((WTextBody)table[j, 7]).AddParagraph();
				Paragraph7.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				var Paragraph8 = ((WTextBody)table[j, 8]).AddParagraph();
				// Sheet column 4 ends up in table column 8, after sheet columns 5 to 7.
				Paragraph8.AppendText(sprCGDeduction54GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            //Set off LOsses
            int loopTo7 = (int)Math.Round(unchecked(sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1d));
            // Unlike the loops above, this one never calls AddRow: table 79 must already have a
            // row for each non-empty sheet row, from row 4 onward, or the cell lookup fails.
            for (i = 0; i <= loopTo7; i = checked(i + 1))
            {
                // Four header rows: sheet row 0 goes to table row 4 and sheet row 3 to table row
                // 7.
                j = unchecked(i + 4);
                // Table 79 keeps its template size, so only cells already there are written.
                var table = document.Sections[0].Tables[79];

                // No serial is written here. Sheet columns 2 to 10 go to table columns 4 to 12, a
                // fixed offset of 2, so sheet columns 0 and 1 and table columns 0 to 3 are not
                // used.
                var Paragraph0 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph0.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 5]).AddParagraph();
				Paragraph2.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph3.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 7]).AddParagraph();
				Paragraph4.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
				var Paragraph5 = ((WTextBody)table[j, 8]).AddParagraph();
				Paragraph5.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
				var Paragraph6 = ((WTextBody)table[j, 9]).AddParagraph();
				Paragraph6.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
				var Paragraph7 = ((WTextBody)table[j, 10]).AddParagraph();
				Paragraph7.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
				var Paragraph8 = ((WTextBody)table[j, 11]).AddParagraph();
				Paragraph8.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
				var Paragraph9 = ((WTextBody)table[j, 12]).AddParagraph();
				Paragraph9.AppendText(sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }

            //Adjustment of Loss Set off/Current year
            int loopTo8 = (int)Math.Round(unchecked(sprSetOffCY_Sheet1.NonEmptyRowCount - 1d));
            // This loop also adds no rows, so table 81 needs a row at index i + 2 for each
            // non-empty sheet row.
            for (i = 0; i <= loopTo8; i = checked(i + 1))
            {
                // Two header rows, so sheet row 0 goes to table row 2.
                j = unchecked(i + 2);
                var table = document.Sections[0].Tables[81];

                // Sheet columns 1 to 5 go to table columns 2 to 6, one column over; sheet column 0
                // and table columns 0 and 1 are not used.
                var Paragraph0 = ((WTextBody)table[j, 2]).AddParagraph();
				Paragraph0.AppendText(sprSetOffCY_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
				var Paragraph1 = ((WTextBody)table[j, 3]).AddParagraph();
				Paragraph1.AppendText(sprSetOffCY_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
				var Paragraph2 = ((WTextBody)table[j, 4]).AddParagraph();
				Paragraph2.AppendText(sprSetOffCY_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
				var Paragraph3 = ((WTextBody)table[j, 5]).AddParagraph();
				Paragraph3.AppendText(sprSetOffCY_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
				var Paragraph4 = ((WTextBody)table[j, 6]).AddParagraph();
				Paragraph4.AppendText(sprSetOffCY_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            // Sch CG
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[94, 4].Text, "Yes", false) == 0)
            {
                // At most one of three tick bookmarks is filled, chosen by row 94, column 4 of the
                // long-term sheet. CompareString with false compares binary and case-sensitive, so
                // "yes" or "Yes " with a trailing space matches no branch and no tick is written.
                bookmarkNavigator.MoveToBookmark("SchCGB10aYes");
                // InsertText puts the tick at the bookmark and returns the inserted text range,
                // which then takes the shared character format.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[94, 4].Text, "No", false) == 0)
            {
                // Reached only when the cell text is exactly "No".
                bookmarkNavigator.MoveToBookmark("SchCGB10aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[94, 4].Text, "NA", false) == 0)
            {
                // Reached only when the cell text is exactly "NA"; any other text, including an
                // empty cell, leaves all three tick bookmarks empty.
                bookmarkNavigator.MoveToBookmark("SchCGB10aNotApp");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

            }
            // From here on each value is placed by moving the navigator to a named bookmark and
            // inserting at it. The move has to come right before its insert, because the insert
            // goes wherever the navigator was last moved, and each name must exist in the template
            // for its value to appear.
            bookmarkNavigator.MoveToBookmark("SchCGA1ai");
            // The short-term land sheet is read from column 4 only, rows 2 to 4 and then 6 to 13;
            // rows 0, 1 and 5 are not copied.
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1aiii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bi");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1bii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biia");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biii");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1biv");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(sprSTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2a");
            // Values here come from column 4 of the short-term sheet, starting at row 1.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2ai");
            // These two values come from double fields, not from the sheet, and are turned into
            // text by Conversions.ToString, so they are not formatted as the grid would show them.
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2aii");
            bookmarkNavigator.InsertText(Conversions.ToString(dblSTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            // Row 6 is skipped: A3a reads row 5 and this bookmark reads row 7.
            bookmarkNavigator.MoveToBookmark("SchCGA3bi8AB");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            // Rows 15, 18 and 19 are not read: A4 uses rows 16 and 17, and A5 starts at row 20.
            bookmarkNavigator.MoveToBookmark("SchCGA4a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            // Rows 25 and 27 are skipped: A5bi reads row 26 and A5bii reads row 28.
            bookmarkNavigator.MoveToBookmark("SchCGA5bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            // A6 starts at row 36, after rows 34 and 35; its b group further down skips rows 41
            // and 44.
            bookmarkNavigator.MoveToBookmark("SchCGA6aia");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aib");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aic");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6aiii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bi");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6bii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biii");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6biv");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6f");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6g");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            // The A7 bookmarks take rows 53 to 55 and A8 takes rows 57 to 60, so rows 52 and 56
            // are not read.
            bookmarkNavigator.MoveToBookmark("SchCGA7Total");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[54, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            // A9 and A10 come straight from text boxes, so their text is copied exactly as typed,
            // unlike B12a and B12b further down, which pass through Conversion.Val.
            bookmarkNavigator.MoveToBookmark("SchCGA9a");
            bookmarkNavigator.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA9b");
            bookmarkNavigator.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA10");
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);
            // Same row pattern as the short-term land block: rows 2 to 4 and 6 to 13 of column 4,
            // this time from the long-term land sheet.
            bookmarkNavigator.MoveToBookmark("SchCGB1ai");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1aiii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bi");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1bii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biia");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biii");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1biv");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(sprLTCGLand_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            // Row 1 of the long-term sheet goes to SchCGB2a.
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE2)).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2a");
            bookmarkNavigator.InsertText(Conversions.ToString(dblLTCGFMV11UAE3)).ApplyCharacterFormat(characterformat);
            // B2b to B2e take rows 2 to 5 in order.
            bookmarkNavigator.MoveToBookmark("SchCGB2b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[2, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB2e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            // B3a reads row 7 and the b group continues from row 9, so rows 6 and 8 are not read.
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            // B4 uses row 18 and then rows 20 to 25; rows 17 and 19 are skipped.
            bookmarkNavigator.MoveToBookmark("SchCGB4a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            // Only one value is taken from each of the B5 and B6 areas, rows 42 and 46; rows 26 to
            // 41, 43 to 45, 47 and 48 are not read by this method.
            bookmarkNavigator.MoveToBookmark("SchCGB5f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[42, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            // B7 covers rows 49 to 53 and 55 to 60, skipping row 54.
            bookmarkNavigator.MoveToBookmark("SchCGB7aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[56, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[57, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            // B8f reads row 77 alone; rows 61 to 76, 78 and 79 are not copied.
            bookmarkNavigator.MoveToBookmark("SchCGB8f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[77, 4].Text).ApplyCharacterFormat(characterformat);
            // B9 covers rows 80 to 84 and 86 to 93, skipping row 85.
            bookmarkNavigator.MoveToBookmark("SchCGB9aia");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[80, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aib");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[81, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aic");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[82, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[83, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9aiii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[84, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi8AB");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[86, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bi");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[87, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9bii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[88, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biii");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[89, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9biv");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[90, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[91, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[92, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB9e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[93, 4].Text).ApplyCharacterFormat(characterformat);
            // The B10 bookmarks are not filled in row order: B10 takes row 98, while B10aTot and
            // B10bAmt take rows 96 and 97. Row 94 drives the tick marks at the start of this
            // block, and row 95 is not read.
            bookmarkNavigator.MoveToBookmark("SchCGB10");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[98, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10aTot");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[96, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB10bAmt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[97, 4].Text).ApplyCharacterFormat(characterformat);
            // B11 and B12 take rows 99 to 103 in order.
            bookmarkNavigator.MoveToBookmark("SchCGB11");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[99, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[100, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[101, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB11c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[102, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[103, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12a");
            // Conversion.Val reads the leading number in the box and gives 0 when there is none,
            // so an empty box prints as 0 and "250" prints as 250, unlike A9a and A9b, which copy
            // the box text unchanged.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB13");
            // The remaining totals are copied from text boxes as typed, without parsing; this
            // method only reads them and computes nothing.
            bookmarkNavigator.InsertText(txtTotalLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGC");
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.MoveToBookmark("SchCGDed54D");
            // The 54D total is whatever the text box holds, and it is not summed from the 54D rows
            // written into table 73 above.
            bookmarkNavigator.InsertText(txtTotalDeduction54D.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54EE");
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            // The 54EC total is also copied as is from its text box.
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54G");
            // The 54G and 54GA totals below come from their own text boxes, separate from the
            // tables filled earlier.
            bookmarkNavigator.InsertText(txtTotalDeduction54G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDed54GA");
            bookmarkNavigator.InsertText(txtTotalDeduction54GA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGDedtotG");
            // SchCGDedtotG gets the claimed-deduction box text; it is not added up here from the
            // boxes above, so the document shows whatever that box holds.
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);
		}
	}
}
