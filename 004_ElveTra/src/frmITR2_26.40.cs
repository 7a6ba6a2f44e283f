/*
 * Fills the capital-gains part of a Word document held by Syncfusion DocIO, taking its values from
 * the form's spreadsheet sheets and text boxes in one pass through WordCG. Single values go to
 * named bookmarks through the bookmark navigator. Repeating records are written into tables picked
 * by their position in the document's first section, with rows appended as needed. Bookmark text
 * reaches the document only through the navigator and table text only through the document
 * argument, so both must refer to the same document for the output to end up in one place. Every
 * inserted run gets the caller's character format.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Short-term figures are written first: summed land rows, a buyer table, computed sheet
        /// values, a Yes/No/NA tick mark and two more detail tables. Long-term figures follow in
        /// the same pattern, then the deduction, exemption and set-off tables with their totals.
        /// The three parameters are passed by ref but never reassigned here; only their members are
        /// called. Nothing is returned, and the document is changed in place.
        /// </summary>
        private void WordCG(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // looplimit and LoopCount are shared by every loop below, and each loop resets both
            // before it starts. RowCnt is the table row written in the current table loop. All
            // three are short, so every count assigned to them goes through a checked cast that
            // throws OverflowException instead of wrapping when the value passes 32767.
            short looplimit, LoopCount, RowCnt;
            // Ten running totals, one per land-sheet row read below. Each starts at 0, so a sheet
            // with no value columns still writes "0" into its bookmark.
            double CG_STCG_Amt1 = 0;
            double CG_STCG_Amt2 = 0;
            double CG_STCG_Amt3 = 0;
            double CG_STCG_Amt4 = 0;
            double CG_STCG_Amt5 = 0;
            double CG_STCG_Amt6 = 0;
            double CG_STCG_Amt7 = 0;
            double CG_STCG_Amt8 = 0;
            double CG_STCG_Amt9 = 0;
            double CG_STCG_Amt10 = 0;
            // Only columns 4 through ColumnCount - 1 are summed; the first four columns are never
            // added. Example: ColumnCount 6 gives looplimit 5, so columns 4 and 5 are summed. With
            // ColumnCount 4 or less, looplimit is at most 3, the body never runs and every total
            // stays 0.
            looplimit = checked((short)(sprSTCGLand_Sheet1.ColumnCount - 1));
            LoopCount = 4;
            // The step converts LoopCount + 1 back to short under checked, so a loop whose limit
            // is 32767 throws on its last increment instead of wrapping to a negative count.
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                // Conversion.Val reads the leading number in the cell text and returns 0 when
                // there is none, so blank or text cells add nothing instead of throwing. Example:
                // "100" in column 4 and "250.5" in column 5 total 350.5. Val stops at the first
                // character it cannot read as part of a number, so "1,200" contributes only 1.
                CG_STCG_Amt1 = CG_STCG_Amt1 + Conversion.Val(sprSTCGLand_Sheet1.Cells[2, LoopCount].Text);
                CG_STCG_Amt2 = CG_STCG_Amt2 + Conversion.Val(sprSTCGLand_Sheet1.Cells[3, LoopCount].Text);
                CG_STCG_Amt3 = CG_STCG_Amt3 + Conversion.Val(sprSTCGLand_Sheet1.Cells[4, LoopCount].Text);
                // Row 5 is not read; totals 4 to 10 come from rows 6 through 12.
                CG_STCG_Amt4 = CG_STCG_Amt4 + Conversion.Val(sprSTCGLand_Sheet1.Cells[6, LoopCount].Text);
                CG_STCG_Amt5 = CG_STCG_Amt5 + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, LoopCount].Text);
                CG_STCG_Amt6 = CG_STCG_Amt6 + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, LoopCount].Text);
                CG_STCG_Amt7 = CG_STCG_Amt7 + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, LoopCount].Text);
                CG_STCG_Amt8 = CG_STCG_Amt8 + Conversion.Val(sprSTCGLand_Sheet1.Cells[10, LoopCount].Text);
                CG_STCG_Amt9 = CG_STCG_Amt9 + Conversion.Val(sprSTCGLand_Sheet1.Cells[11, LoopCount].Text);
                CG_STCG_Amt10 = CG_STCG_Amt10 + Conversion.Val(sprSTCGLand_Sheet1.Cells[12, LoopCount].Text);
            }
            // Each total is written as double.ToString() output, which follows the current culture
            // and prints a whole sum such as 350 without a decimal part. MoveToBookmark
            // repositions the navigator before every InsertText, so each value lands at its named
            // place whatever the order of these pairs. ApplyCharacterFormat on the returned text
            // gives the inserted run the caller's format.
            bookmarkNavigator.MoveToBookmark("SchCGA1a1");
            bookmarkNavigator.InsertText(CG_STCG_Amt1.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1a2");
            bookmarkNavigator.InsertText(CG_STCG_Amt2.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1a3");
            bookmarkNavigator.InsertText(CG_STCG_Amt3.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b1");
            bookmarkNavigator.InsertText(CG_STCG_Amt4.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b2");
            bookmarkNavigator.InsertText(CG_STCG_Amt5.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b3");
            bookmarkNavigator.InsertText(CG_STCG_Amt6.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1b4");
            bookmarkNavigator.InsertText(CG_STCG_Amt7.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1c");
            bookmarkNavigator.InsertText(CG_STCG_Amt8.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1d");
            bookmarkNavigator.InsertText(CG_STCG_Amt9.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA1e");
            bookmarkNavigator.InsertText(CG_STCG_Amt10.ToString()).ApplyCharacterFormat(characterformat);
            // Buyer records are read by row index from 0 up to NonEmptyRowCount - 1. A count of 3
            // reads rows 0, 1 and 2. A count of 0 gives looplimit -1, so the loop is skipped and
            // the table stays as the template has it.
            looplimit = checked((short)(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                // The offset of 1 leaves table row 0 unwritten, so sheet row 0 goes to table row
                // 1.
                RowCnt = checked((short)(LoopCount + 1));
                // The table is chosen by its index among the first section's tables. Adding or
                // removing a table before it in the template shifts every index used in this
                // method. Each pass fetches the same table, and rows appended in earlier passes
                // stay on it.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[13];
                // A row is appended for every record except the last, so the template must already
                // hold one blank data row. Example: with 3 records, passes 0 and 1 each append a
                // row, and pass 2 writes into the third data row without adding one. Each append
                // happens before the current pass writes its cells, so the row needed by the next
                // pass already exists when that pass reaches it.
                if (LoopCount < checked(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Column 0 gets a 1-based serial number, LoopCount + 1, rather than a sheet value.
                // AddParagraph adds a new paragraph to the cell and the text goes into it, so any
                // content already in the template cell stays in front of the value.
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Sheet columns 1, 2 and 4 to 8 fill table columns 1 to 7. Sheet columns 0 and 3
                // are not copied, so table column 3 holds sheet column 4 and every later column is
                // shifted by one.
                table[RowCnt, 1].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprSTCGBuyer_Sheet1.Cells[LoopCount, 8].Text).ApplyCharacterFormat(characterformat);
            }
            // Values from the short-term computation sheet are copied as displayed text from its
            // column 4, with no parsing, so the sheet's own number formatting reaches the
            // document. Rows that fall between groups, such as 0, 2, 10, 13 and 14, are not
            // copied.
            bookmarkNavigator.MoveToBookmark("SchCG2a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG2d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA2e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA3b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a1c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4a3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[25, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA4e");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a1a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a1b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a1c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[33, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5a3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b1");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b2");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[37, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b3");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5b4");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5d");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[41, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA5e");
            // Rows 42 and 43 are skipped; SchCGA5e takes row 44.
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[44, 4].Text).ApplyCharacterFormat(characterformat);
            // Row 45 selects one of three tick-mark bookmarks. CompareString with its text-compare
            // flag false compares ordinally, so only the exact strings "Yes", "No" or "NA" match.
            // "yes", " Yes" or an empty cell match none, and then no mark is written. At most one
            // of the three bookmarks receives the mark; the other two keep their template content.
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[45, 4].Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCG6aYes");
                // The tick is inserted as ordinary text, so it gets the same character format as
                // every other value.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprSTCG_Sheet1.Cells[45, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCG6aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprSTCG_Sheet1.Cells[45, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchCG6aNotAPP");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            // This second short-term detail table follows the same append-and-fill rule, but data
            // starts at table row 2 (RowCnt = LoopCount + 2), so rows 0 and 1 are left unwritten.
            // After the serial in column 0, sheet columns 0 to 4 map straight to table columns 1
            // to 5.
            looplimit = checked((short)(sprSTCG1_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[15];
                // As with the buyer table, the last record uses the template's own data row, so n
                // records append n - 1 rows.
                if (LoopCount < checked(sprSTCG1_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprSTCG1_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
            }
            // Row 46 follows the tick-mark row. Rows 47 to 51 fill the next five bookmarks, and
            // row 52 is skipped before STCGAA takes row 53.
            bookmarkNavigator.MoveToBookmark("SchCG6b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA6TotAmt");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[48, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7a");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7b");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA7c");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8a");
            // These two bookmarks take the text boxes' raw Text. The matching long-term bookmarks
            // further down pass their boxes through Val first, so here an empty box inserts empty
            // text rather than "0".
            bookmarkNavigator.InsertText(txtSTCGNotChargeableToTaxDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGA8b");
            bookmarkNavigator.InsertText(txtSTCGSpecialRateIndiaDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("STCGAA");
            bookmarkNavigator.InsertText(sprSTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            // The third short-term table starts writing at table row 3, leaving rows 0 to 2
            // untouched. Sheet columns 0 to 2 and 4 to 9 fill table columns 1 to 9, so sheet
            // column 3 is not copied.
            looplimit = checked((short)(sprSTCG2_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 3));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[17];
                if (LoopCount < checked(sprSTCG2_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // The serial number and the appended-row rule work the same way as in the two
                // short-term tables above.
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 8].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 8].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 9].AddParagraph().AppendText(sprSTCG2_Sheet1.Cells[LoopCount, 9].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGA9");
            // The short-term total comes from a text box, not from the land sums computed above,
            // and nothing here compares the two.
            bookmarkNavigator.InsertText(txtTotalCGSTCG.Text).ApplyCharacterFormat(characterformat);

            // Seventeen long-term totals, built the same way as the short-term ones but from the
            // long-term land sheet.
            double CG_LTCG_Amt1 = 0;
            double CG_LTCG_Amt2 = 0;
            double CG_LTCG_Amt3 = 0;
            double CG_LTCG_Amt4 = 0;
            double CG_LTCG_Amt5 = 0;
            double CG_LTCG_Amt6 = 0;
            double CG_LTCG_Amt7 = 0;
            double CG_LTCG_Amt8 = 0;
            double CG_LTCG_Amt9 = 0;
            double CG_LTCG_Amt10 = 0;
            double CG_LTCG_Amt11 = 0;
            double CG_LTCG_Amt12 = 0;
            double CG_LTCG_Amt13 = 0;
            double CG_LTCG_Amt14 = 0;
            double CG_LTCG_Amt15 = 0;
            double CG_LTCG_Amt16 = 0;
            double CG_LTCG_Amt17 = 0;

            // The same column rule applies as for the short-term sums: columns 4 to ColumnCount -
            // 1 are added, every total stays 0 when the sheet has four or fewer columns, and
            // non-numeric cells add 0 through Conversion.Val.
            looplimit = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
            LoopCount = 4;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                CG_LTCG_Amt1 = CG_LTCG_Amt1 + Conversion.Val(sprLTCGLand_Sheet1.Cells[2, LoopCount].Text);
                CG_LTCG_Amt2 = CG_LTCG_Amt2 + Conversion.Val(sprLTCGLand_Sheet1.Cells[3, LoopCount].Text);
                CG_LTCG_Amt3 = CG_LTCG_Amt3 + Conversion.Val(sprLTCGLand_Sheet1.Cells[4, LoopCount].Text);
                CG_LTCG_Amt4 = CG_LTCG_Amt4 + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, LoopCount].Text);
                CG_LTCG_Amt5 = CG_LTCG_Amt5 + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, LoopCount].Text);
                CG_LTCG_Amt6 = CG_LTCG_Amt6 + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, LoopCount].Text);
                CG_LTCG_Amt7 = CG_LTCG_Amt7 + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, LoopCount].Text);
                CG_LTCG_Amt8 = CG_LTCG_Amt8 + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, LoopCount].Text);
                CG_LTCG_Amt9 = CG_LTCG_Amt9 + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, LoopCount].Text);
                CG_LTCG_Amt10 = CG_LTCG_Amt10 + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, LoopCount].Text);
                CG_LTCG_Amt11 = CG_LTCG_Amt11 + Conversion.Val(sprLTCGLand_Sheet1.Cells[12, LoopCount].Text);
                CG_LTCG_Amt12 = CG_LTCG_Amt12 + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, LoopCount].Text);
                CG_LTCG_Amt13 = CG_LTCG_Amt13 + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, LoopCount].Text);
                CG_LTCG_Amt14 = CG_LTCG_Amt14 + Conversion.Val(sprLTCGLand_Sheet1.Cells[16, LoopCount].Text);
                CG_LTCG_Amt15 = CG_LTCG_Amt15 + Conversion.Val(sprLTCGLand_Sheet1.Cells[18, LoopCount].Text);
                CG_LTCG_Amt16 = CG_LTCG_Amt16 + Conversion.Val(sprLTCGLand_Sheet1.Cells[19, LoopCount].Text);
                CG_LTCG_Amt17 = CG_LTCG_Amt17 + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, LoopCount].Text);
            }
            // Each bookmark is reached by name, so the order of the writes below has no effect on
            // the result. SchCGB1b12 gets total 5 before SchCGB1b1 gets total 4, and SchCGB1ca
            // gets total 11 before SchCGB1c gets total 10. Numbers are formatted by
            // double.ToString(), as for the short-term totals.
            bookmarkNavigator.MoveToBookmark("SchCGB1a1");
            bookmarkNavigator.InsertText(CG_LTCG_Amt1.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1a2");
            bookmarkNavigator.InsertText(CG_LTCG_Amt2.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1a3");
            bookmarkNavigator.InsertText(CG_LTCG_Amt3.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b12");
            bookmarkNavigator.InsertText(CG_LTCG_Amt5.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b1");
            bookmarkNavigator.InsertText(CG_LTCG_Amt4.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b2");
            bookmarkNavigator.InsertText(CG_LTCG_Amt6.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b3");
            bookmarkNavigator.InsertText(CG_LTCG_Amt7.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b4");
            bookmarkNavigator.InsertText(CG_LTCG_Amt8.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1b4a");
            bookmarkNavigator.InsertText(CG_LTCG_Amt9.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1ca");
            bookmarkNavigator.InsertText(CG_LTCG_Amt11.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1c");
            bookmarkNavigator.InsertText(CG_LTCG_Amt10.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1d");
            bookmarkNavigator.InsertText(CG_LTCG_Amt12.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1e");
            bookmarkNavigator.InsertText(CG_LTCG_Amt13.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1ea");
            bookmarkNavigator.InsertText(CG_LTCG_Amt14.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1eia");
            bookmarkNavigator.InsertText(CG_LTCG_Amt15.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1eib");
            bookmarkNavigator.InsertText(CG_LTCG_Amt16.ToString()).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB1eii");
            bookmarkNavigator.InsertText(CG_LTCG_Amt17.ToString()).ApplyCharacterFormat(characterformat);

            // The long-term buyer table follows the short-term layout: serial in column 0, data
            // from table row 1, and one row appended per record except the last. Here sheet
            // columns 1 to 8 go straight to table columns 1 to 8 with no column skipped; sheet
            // column 0 is not copied.
            looplimit = checked((short)(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 1));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[19];
                if (LoopCount < checked(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // The serial is the 1-based record number, independent of anything in the sheet.
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 8].AddParagraph().AppendText(sprLTCGBuyer_Sheet1.Cells[LoopCount, 8].Text).ApplyCharacterFormat(characterformat);
            }

            // Long-term sheet values are copied as displayed text from column 4, as with the
            // short-term sheet, and rows between groups are not copied. Bookmark names here do not
            // follow one pattern (SchCGB…, SchCG4E, SchLTCG9…), so each string must match the
            // template exactly.
            bookmarkNavigator.MoveToBookmark("SchCGB3a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[4, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB3e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB4D");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4E");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCG4F");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB5c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a1a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a1b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[21, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a1c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[22, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[23, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6a3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[24, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[26, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[27, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[28, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[29, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[30, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[31, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB6e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[32, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[34, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[35, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB7f");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[36, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[38, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[39, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGB8c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[40, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[43, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[44, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a1c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[45, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[46, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9a3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[47, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b1");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[49, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[50, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b3");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[51, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9b4");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[52, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9c");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[53, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9d");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[54, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG9e");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[55, 4].Text).ApplyCharacterFormat(characterformat);
            // Row 56 chooses the long-term tick mark with the same exact, case-sensitive match
            // that row 45 used for the short-term part. Any other text writes no mark.
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[56, 4].Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchLTCG10aYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[56, 4].Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchLTCG10aNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(sprLTCG_Sheet1.Cells[56, 4].Text, "NA", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchLTCG10aNA");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            // Val followed by Conversions.ToString turns the text box into a plain number string.
            // "1500" stays "1500", "12.50" becomes "12.5", and an empty or non-numeric box becomes
            // "0". These two bookmarks therefore always receive a number, unlike SchCGA8a and
            // SchCGA8b.
            bookmarkNavigator.MoveToBookmark("SchLTCGB12a");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB12b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text))).ApplyCharacterFormat(characterformat);
            // These rows are written out of sheet order: 60, then 58, 59, 61, 62 and 64. Because
            // each write targets a named bookmark, only the pairing of row and bookmark matters.
            // Row 63 is not copied.
            bookmarkNavigator.MoveToBookmark("SchLTCGB11");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[60, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG10B");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[58, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCG10Totamt");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[59, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11a");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[61, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11a2");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[62, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchLTCGB11b");
            bookmarkNavigator.InsertText(sprLTCG_Sheet1.Cells[64, 4].Text).ApplyCharacterFormat(characterformat);

            // Data in this deduction table starts at table row 2, and table columns 0 to 2 are
            // never written. The index goes in column 3, and sheet columns 0 to 4 fill table
            // columns 4 to 8.
            looplimit = checked((short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[23];
                // The same rule applies here: the template's single data row takes the last
                // record, and each earlier record appends one row.
                if (LoopCount < checked(sprDeduct7_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // The index cell gets FormatRoman's result for the 1-based record number with a
                // second argument of 2, not the plain number used by the other tables.
                table[RowCnt, 3].AddParagraph().AppendText(FormatRoman(checked(LoopCount + 1), 2)).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 8].AddParagraph().AppendText(sprDeduct7_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
            }

            // In this second deduction table the index goes in column 2 and the data in columns 3
            // to 11, leaving table columns 0 and 1 unwritten. Rows are appended by the same
            // one-less-than-the-count rule.
            looplimit = checked((short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[25];
                if (LoopCount < checked(sprDeduct8_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 2].AddParagraph().AppendText(FormatRoman(checked(LoopCount + 1), 2)).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                // Sheet columns 2 and 3 share table column 5, joined by a single space: "A" and
                // "B" give "A B". When both are empty the cell still receives " ", and when only
                // one is set the space sits at the start or the end.
                table[RowCnt, 5].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 2].Text + " " + sprDeduct8_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 8].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 9].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 10].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 8].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 11].AddParagraph().AppendText(sprDeduct8_Sheet1.Cells[LoopCount, 9].Text).ApplyCharacterFormat(characterformat);
            }

            // These section totals come straight from text boxes, so the document shows whatever
            // those boxes hold when this runs.
            bookmarkNavigator.MoveToBookmark("SchLTCGC");
            bookmarkNavigator.InsertText(txtTotalCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGc2");
            bookmarkNavigator.InsertText(txttotVDA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchCGc3");
            bookmarkNavigator.InsertText(txtCGC3.Text).ApplyCharacterFormat(characterformat);

            // This block and the four after it share one layout: serial in column 0, data from
            // table row 2, one appended row per record except the last, and the matching total
            // text box written to a bookmark right after the table.
            looplimit = checked((short)(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[28];
                if (LoopCount < checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                // Sheet column 4 goes to table column 8, while sheet columns 5 to 7 go to table
                // columns 5 to 7. The writes touch different cells, so their order has no effect,
                // and together they fill table columns 0 to 8.
                table[RowCnt, 8].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprCGDeduction54_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
            }
            // The bookmark total is taken from its text box and is not summed from the rows just
            // written.
            bookmarkNavigator.MoveToBookmark("SchCGDed54");
            bookmarkNavigator.InsertText(txtTotalDeduction54.Text).ApplyCharacterFormat(characterformat);

            looplimit = checked((short)(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[29];
                if (LoopCount < checked(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                // This table uses the same column mapping as the table above, moving sheet column
                // 4 into table column 8.
                table[RowCnt, 8].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprCGDeduction54B_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54B");
            bookmarkNavigator.InsertText(txtTotalDeduction54B.Text).ApplyCharacterFormat(characterformat);

            // Only sheet columns 0 to 3 are copied here, into table columns 1 to 4 after the
            // serial.
            looplimit = checked((short)(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[30];
                if (LoopCount < checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // The serial runs from 1 whatever row the data starts at.
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprCGDeduction54EC_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54EC");
            bookmarkNavigator.InsertText(txtTotalDeduction54EC.Text).ApplyCharacterFormat(characterformat);

            looplimit = checked((short)(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[31];
                if (LoopCount < checked(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                // This table repeats the column-4-to-column-8 move used by the two tables above.
                table[RowCnt, 8].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprCGDeduction54F_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed54F");
            bookmarkNavigator.InsertText(txtTotalDeduction54F.Text).ApplyCharacterFormat(characterformat);

            // The fill matches the previous four-column table: a serial plus sheet columns 0 to 3.
            looplimit = checked((short)(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[33];
                if (LoopCount < checked(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[RowCnt, 0].AddParagraph().AppendText(checked(LoopCount + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[RowCnt, 1].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[LoopCount, 0].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 2].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 3].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprCGDeduction115F_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("SchCGDed115F");
            bookmarkNavigator.InsertText(txtTotalDeduction115F.Text).ApplyCharacterFormat(characterformat);
            // The grand total of deductions is read from its own text box, not added up from the
            // five totals just written.
            bookmarkNavigator.MoveToBookmark("SchCGGTotDed");
            bookmarkNavigator.InsertText(txtTotalDeductClaim.Text).ApplyCharacterFormat(characterformat);

            // This loop appends no rows, unlike the other table loops, so the template table must
            // already have a row at index LoopCount + 4 for every record. With three records,
            // table rows 4, 5 and 6 are written. Sheet columns 0 and 1 are not copied.
            looplimit = checked((short)(sprCGSetOffLOsses_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 4));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[35];
                // Sheet columns 2 to 8 fill table columns 4 to 10. Table column 11 is skipped and
                // sheet column 9 lands in table column 12, so table columns 0 to 3 and 11 keep
                // their template content.
                table[RowCnt, 4].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 8].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 6].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 9].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 7].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 10].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 8].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 12].AddParagraph().AppendText(sprCGSetOffLOsses_Sheet1.Cells[LoopCount, 9].Text).ApplyCharacterFormat(characterformat);
            }

            // Data here starts at table row 2 with the usual append rule. Table columns 0 to 2 are
            // left unwritten, and no serial number is written.
            looplimit = checked((short)(sprSetOffCY_Sheet1.NonEmptyRowCount - 1));
            LoopCount = 0;
            for (; LoopCount <= looplimit; LoopCount = checked((short)unchecked(LoopCount + 1)))
            {
                RowCnt = checked((short)(LoopCount + 2));
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[37];
                if (LoopCount < checked(sprSetOffCY_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Sheet columns 1 to 5 fill table columns 3 to 7, and sheet column 0 is not
                // copied.
                table[RowCnt, 3].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[LoopCount, 1].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 4].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[LoopCount, 2].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 5].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[LoopCount, 3].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 6].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[LoopCount, 4].Text).ApplyCharacterFormat(characterformat);
                table[RowCnt, 7].AddParagraph().AppendText(sprSetOffCY_Sheet1.Cells[LoopCount, 5].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
