/*
 * Copies data from several spreadsheet-style sheets and text values into a Word document built
 * with Syncfusion DocIO. It fills six tables in the document's second section and places text at a
 * set of named bookmarks. Word112A_115AD runs six blocks in a fixed order. Each block grows one
 * table to fit its sheet's non-empty rows and writes the cell text, and four of the blocks then
 * insert their summary values at bookmarks. The caller supplies the document, a bookmark navigator
 * and one character format, and that format is applied to every piece of text written. Tables are
 * found by position and bookmarks by name, so the document's layout must match the indexes and
 * names used here.
 */
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2_25
    {
        /// <summary>
        /// All output goes into the document; nothing is returned. None of the three ref arguments
        /// is reassigned here, so the caller keeps the same objects. The blocks run in the order
        /// 112A, 115AD, VDA, 80GGC, 80DD, 80U. They are independent of one another, except that
        /// they share the navigator's current position.
        /// </summary>
        private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // paraRow is the table row index for the current sheet row. It is recomputed in each
            // of the six loops, and merr is reassigned there as well.
            int paraRow;
            IWTable merr;

            // 112A
            for (int intRowcnt = 0; intRowcnt <= sprCG112A_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                // Sheet row i goes to table row i + 3, so rows 0 to 2 of the table are never
                // written. With 4 sheet rows, the data lands in rows 3, 4, 5 and 6.
                paraRow = intRowcnt + 3;
                // Tables[17] counts tables in the second section from zero. Adding rows does not
                // change table positions, but a table inserted or removed earlier in that section
                // would shift every table index used in this method.
                merr = document.Sections[1].Tables[17];
                // A row is appended for every sheet row except the last, so the table must already
                // hold one data row at index 3. With 4 sheet rows, 3 rows are added, which makes
                // rows 3 to 6 exist. With 1 row nothing is added. With 0 rows the loop never runs
                // and row 3 is left as it was.
                if (intRowcnt < sprCG112A_Sheet1.NonEmptyRowCount - 1)
                {
                    // AddRow(true, true) appends a row at the end of the table, copying the last
                    // row's formatting and creating its cells. Because it runs before the current
                    // row is written, every row index used by this loop already exists when it is
                    // reached.
                    merr.AddRow(true, true);
                }
                // Sheet column c is copied into table column c for columns 0 to 14. AddParagraph
                // adds a new paragraph to the cell instead of reusing one already there, and the
                // shared character format is applied to each piece of appended text.
                merr[paraRow, 0].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 6].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 7].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 7].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 8].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 8].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 9].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 9].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 10].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 10].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 11].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 11].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 12].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 12].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 13].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 13].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 14].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRowcnt, 14].Text).ApplyCharacterFormat(characterformat);
            }
            // Each InsertText writes at the bookmark the navigator last moved to. A missing
            // MoveToBookmark would therefore put two values at the same place. B1 to B9 receive
            // the 112A summary values.
            bookmarkNavigator.MoveToBookmark("B1");
            bookmarkNavigator.InsertText(txtSaleValue112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B3");
            bookmarkNavigator.InsertText(txtAcquisitionCost112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B5");
            bookmarkNavigator.InsertText(txtFMV112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B8");
            bookmarkNavigator.InsertText(txtDeductions112A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("B9");
            bookmarkNavigator.InsertText(txtBalance112A.Text).ApplyCharacterFormat(characterformat);

            //115AD
            for (int intRowcnt = 0; intRowcnt <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                paraRow = intRowcnt + 3;
                // The row-add rule matches 112A: table 19 also needs one existing data row at
                // index 3.
                merr = document.Sections[1].Tables[19];
                if (intRowcnt < sprCG115AD_Sheet1.NonEmptyRowCount - 1)
                {
                    merr.AddRow(true, true);
                }
                merr[paraRow, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 6].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 7].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 8].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 9].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 10].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 11].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 12].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 13].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 14].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRowcnt, 14].Text).ApplyCharacterFormat(characterformat);
            }
            // These values go to the A-prefixed bookmarks, so they must not share names with the
            // B1 to B9 bookmarks above.
            bookmarkNavigator.MoveToBookmark("A1");
            bookmarkNavigator.InsertText(txtSaleValue115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A2");
            bookmarkNavigator.InsertText(txtCostAcqWithoutIndx115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A3");
            bookmarkNavigator.InsertText(txtAcquisitionCost115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A4");
            bookmarkNavigator.InsertText(txtLTCGBeforelowerB1B2115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A5");
            bookmarkNavigator.InsertText(txtFMV115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A6");
            bookmarkNavigator.InsertText(txtFairMktValueCapAst115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A7");
            bookmarkNavigator.InsertText(txtExpExclCnctTransfer115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A8");
            bookmarkNavigator.InsertText(txtDeductions115AD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("A9");
            bookmarkNavigator.InsertText(txtBalance115AD.Text).ApplyCharacterFormat(characterformat);

            // Schedule VDA
            for (int intRowcnt = 0; intRowcnt <= sprVDA_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                // From here on, each table has a serial-number column in front of the sheet
                // columns.
                paraRow = intRowcnt + 3;
                merr = document.Sections[1].Tables[21];
                if (intRowcnt < sprVDA_Sheet1.NonEmptyRowCount - 1)
                {
                    merr.AddRow(true, true);
                }
                // Column 0 gets a 1-based serial number taken from the loop index, not from the
                // sheet, so sheet row 0 shows "1" and row 4 shows "5". Each sheet column c then
                // moves one place right into table column c + 1, filling columns 0 to 5 in all.
                merr[paraRow, 0].AddParagraph().AppendText((intRowcnt + 1).ToString()).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
            }
            // A single total follows the VDA table.
            bookmarkNavigator.MoveToBookmark("SchVDATotal");
            bookmarkNavigator.InsertText(txtTotalVDA.Text).ApplyCharacterFormat(characterformat);

            // 80GGC
            for (int intRowcnt = 0; intRowcnt <= spr80GGC_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                paraRow = intRowcnt + 3;
                // Table 23 follows the same one-existing-row rule as the tables above.
                merr = document.Sections[1].Tables[23];
                if (intRowcnt < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                {
                    merr.AddRow(true, true);
                }
                // A serial number is followed by sheet columns 0 to 6, written into table columns
                // 1 to 7.
                merr[paraRow, 0].AddParagraph().AppendText((intRowcnt + 1).ToString()).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRowcnt, 6].Text).ApplyCharacterFormat(characterformat);
            }
            // Here each bookmark name is the same as the name of the field whose text it receives.
            // Renaming one without the other would send the value to the wrong bookmark, or to
            // none.
            bookmarkNavigator.MoveToBookmark("txt80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);

            // 80DD
            for (int intRowcnt = 0; intRowcnt <= spr80DD_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                paraRow = intRowcnt + 3;
                // For 80DD and 80U only the table rows are written, and no bookmark values follow
                // either loop.
                merr = document.Sections[1].Tables[25];
                if (intRowcnt < spr80DD_Sheet1.NonEmptyRowCount - 1)
                {
                    merr.AddRow(true, true);
                }
                // After the serial number, sheet columns 0 to 9 go into table columns 1 to 10.
                // This is the widest of the serial-numbered tables.
                merr[paraRow, 0].AddParagraph().AppendText((intRowcnt + 1).ToString()).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 6].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 7].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 9].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 8].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 10].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRowcnt, 9].Text).ApplyCharacterFormat(characterformat);
            }

            // 80U
            for (int intRowcnt = 0; intRowcnt <= spr80U_Sheet1.NonEmptyRowCount - 1; intRowcnt++)
            {
                paraRow = intRowcnt + 3;
                // Table 26 comes directly after table 25. The earlier blocks each step two indexes
                // forward.
                merr = document.Sections[1].Tables[26];
                if (intRowcnt < spr80U_Sheet1.NonEmptyRowCount - 1)
                {
                    merr.AddRow(true, true);
                }
                // A serial number is followed by sheet columns 0 to 6, written into table columns
                // 1 to 7, the same width as the 80GGC table.
                merr[paraRow, 0].AddParagraph().AppendText((intRowcnt + 1).ToString()).ApplyCharacterFormat(characterformat);
                merr[paraRow, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 0].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 1].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 2].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 3].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 4].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 6].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 5].Text).ApplyCharacterFormat(characterformat);
                merr[paraRow, 7].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRowcnt, 6].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
