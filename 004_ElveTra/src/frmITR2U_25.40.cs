/*
 * Fills a Word document from the form: rows from several spreadsheet grids are copied into fixed
 * tables in the document's second section, and text box values are written at named bookmarks. The
 * grids go, in order, into tables 17, 19, 21, 23, 25 and 26 of that section, always starting at
 * table row 3 and adding one row per extra grid row. Some of the blocks are followed by a run of
 * bookmark insertions. The same navigator, character format and document are used by every step,
 * so the table indices, the row offset and the bookmark names must all match the template the
 * caller has loaded.
 */
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs six table-fill loops, some followed by bookmark insertions, against one already
        /// loaded template. The three parameters are taken by ref but never reassigned here. Every
        /// inserted or appended run gets the same characterformat, so all output shares one font
        /// style.
        /// </summary>
        private void Word112A_115AD(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Both counters are reused by every loop below: intRow indexes the grid row, and j is
            // the matching table row.
            int intRow, j;
            // NonEmptyRowCount bounds the loop, so the count includes only rows 0 to
            // NonEmptyRowCount-1. With a count of 0 the body never runs, and the table gets no
            // added rows and no text.
            for (intRow = 0; intRow <= (sprCG112A_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                // The offset of 3 puts grid row 0 into table row 3, so table rows 0 to 2 are never
                // written. The template table must already contain row 3, because the first
                // iteration fills it before any row has been added.
                j = intRow + 3;
                // The table is looked up by position on every pass. Sections[1] is the second
                // section and Tables[17] is its eighteenth table, so adding or removing a table
                // earlier in the template shifts which table receives this data.
                var table = document.Sections[1].Tables[17];
                // A row is added on every pass except the last, so n grid rows produce n-1 new
                // rows. Example with 3 rows: pass 0 adds row 4 and fills row 3, pass 1 adds row 5
                // and fills row 4, and pass 2 adds nothing and fills row 5. Because AddRow appends
                // at the table's end, this only lines up if row 3 is the last row of the template
                // table.
                if (intRow < (sprCG112A_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Grid columns 0 to 14 map one-to-one onto table columns 0 to 14. AddParagraph
                // appends a new paragraph to the cell, so the cell's existing paragraph stays
                // above the inserted text. Each value is the cell's Text, copied as a string with
                // no parsing.
                table[j, 0].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 6].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 7].Text).ApplyCharacterFormat(characterformat);
                table[j, 8].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 8].Text).ApplyCharacterFormat(characterformat);
                table[j, 9].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 9].Text).ApplyCharacterFormat(characterformat);
                table[j, 10].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 10].Text).ApplyCharacterFormat(characterformat);
                table[j, 11].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 11].Text).ApplyCharacterFormat(characterformat);
                table[j, 12].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 12].Text).ApplyCharacterFormat(characterformat);
                table[j, 13].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 13].Text).ApplyCharacterFormat(characterformat);
                table[j, 14].AddParagraph().AppendText(sprCG112A_Sheet1.Cells[intRow, 14].Text).ApplyCharacterFormat(characterformat);
            }

            // Bookmarks B1 to B9 receive nine text box values as they stand. Each MoveToBookmark
            // must come before its InsertText, otherwise the text would land at the previously
            // selected bookmark. The character format is applied to the text range that InsertText
            // returns.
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




            // The second grid goes into table 19 using the same pattern: start at row 3, add a row
            // on every pass but the last, and copy fifteen columns one-to-one.
            for (intRow = 0; intRow <= (sprCG115AD_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                j = intRow + 3;
                var table = document.Sections[1].Tables[19];
                if (intRow < (sprCG115AD_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[j, 0].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 6].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 7].Text).ApplyCharacterFormat(characterformat);
                table[j, 8].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 8].Text).ApplyCharacterFormat(characterformat);
                table[j, 9].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 9].Text).ApplyCharacterFormat(characterformat);
                table[j, 10].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 10].Text).ApplyCharacterFormat(characterformat);
                table[j, 11].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 11].Text).ApplyCharacterFormat(characterformat);
                table[j, 12].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 12].Text).ApplyCharacterFormat(characterformat);
                table[j, 13].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 13].Text).ApplyCharacterFormat(characterformat);
                table[j, 14].AddParagraph().AppendText(sprCG115AD_Sheet1.Cells[intRow, 14].Text).ApplyCharacterFormat(characterformat);
            }
            // Bookmarks A1 to A9 receive the nine 115AD text boxes in the same order as B1 to B9
            // above, so both bookmark sets must exist in the template.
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

            // Table 21 gets one more column than the grid supplies. Column 0 holds a 1-based
            // serial number and grid columns 0 to 5 shift right into table columns 1 to 6.
            // Example: grid row 2 fills table row 5, with serial "3" in column 0 and grid column 0
            // in table column 1.
            for (intRow = 0; intRow <= (sprVDA_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                j = intRow + 3;
                var table = document.Sections[1].Tables[21];
                if (intRow < (sprVDA_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // The serial number is built from the loop counter rather than read from the grid,
                // so it always counts 1, 2, 3... regardless of what the grid holds.
                table[j, 0].AddParagraph().AppendText((intRow + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprVDA_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
            }
            // A single total value follows this table, written at its own bookmark.
            bookmarkNavigator.MoveToBookmark("SchVDATotal");
            bookmarkNavigator.InsertText(txtTotalVDA.Text).ApplyCharacterFormat(characterformat);



            // Table 23 uses the same serial-number layout: column 0 holds intRow+1 and grid
            // columns 0 to 6 fill table columns 1 to 7.
            for (intRow = 0; intRow <= (spr80GGC_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                j = intRow + 3;
                var table = document.Sections[1].Tables[23];
                if (intRow < (spr80GGC_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[j, 0].AddParagraph().AppendText((intRow + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(spr80GGC_Sheet1.Cells[intRow, 6].Text).ApplyCharacterFormat(characterformat);
            }
            // Four bookmarks here share their names with the text boxes whose values they receive.
            // Each one is selected and then filled, in the same move-then-insert order used above.
            bookmarkNavigator.MoveToBookmark("txt80GGCCash");
            bookmarkNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCOther");
            bookmarkNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCTotal");
            bookmarkNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("txt80GGCeligibleamt");
            bookmarkNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterformat);



            // Table 25 takes a serial number plus grid columns 0 to 9 in table columns 1 to 10. No
            // bookmark insertion follows this table.
            for (intRow = 0; intRow <= (spr80DD_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                j = intRow + 3;
                var table = document.Sections[1].Tables[25];
                if (intRow < (spr80DD_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Column 0 again holds intRow+1, so the numbering restarts at 1 for this table.
                table[j, 0].AddParagraph().AppendText((intRow + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 6].Text).ApplyCharacterFormat(characterformat);
                table[j, 8].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 7].Text).ApplyCharacterFormat(characterformat);
                table[j, 9].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 8].Text).ApplyCharacterFormat(characterformat);
                table[j, 10].AddParagraph().AppendText(spr80DD_Sheet1.Cells[intRow, 9].Text).ApplyCharacterFormat(characterformat);
            }
            // Table 26 is filled right after table 25 with a serial number plus grid columns 0 to
            // 6 in columns 1 to 7. It is the last step of the method and writes no bookmarks.
            for (intRow = 0; intRow <= (spr80U_Sheet1.NonEmptyRowCount - 1); intRow++)
            {
                j = intRow + 3;
                // Tables 25 and 26 are adjacent by index, so a table inserted between them in the
                // template would receive this grid's rows instead.
                var table = document.Sections[1].Tables[26];
                if (intRow < (spr80U_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                table[j, 0].AddParagraph().AppendText((intRow + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 7].AddParagraph().AppendText(spr80U_Sheet1.Cells[intRow, 6].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
