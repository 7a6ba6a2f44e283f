/*
 * Copies the rows of several FarPoint Spread sheets, and the values of some of the form's text
 * boxes, into a Syncfusion DocIO Word document. Each sheet goes into a table picked by a fixed
 * section and table index. Each sheet row becomes one table row: column 0 holds a serial number
 * starting at 1, and the other columns hold the cell texts. Text box values go in at named
 * bookmarks through the navigator the caller passes in. The caller's document must already have
 * tables at these indices, and each table must have header rows and one empty data row at the
 * start offsets used here.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// Fills four tables of section 0 and five bookmarks, in this order: sheet rows into table
        /// 125, three bookmark values, sheet rows into table 129, two more bookmark values, then
        /// sheet rows into tables 137 and 139. All three parameters are passed by ref but never
        /// reassigned, so the caller's objects are only written into. The counters i and j are not
        /// declared here, so they belong to the form, and this method leaves them holding the
        /// values from its last loop.
        /// </summary>
        private void WordSI(
          ref BookmarksNavigator bookmarkNavigator,
          ref WCharacterFormat characterformat,
          ref WordDocument document)
        {
            // NonEmptyRowCount - 1 is the last sheet row index to copy. An empty sheet gives -1,
            // so the loop body never runs and the template's empty data row stays blank.
            int num = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            // i is shared with the rest of the form, so it must be reset before every loop.
            i = 0;
            while (i <= num)
            {
                // Data starts at table row 2 because rows 0 and 1 are headers. Sheet row i
                // therefore lands in table row i + 2.
                j = checked(i + 2);
                // The table is looked up again on every pass. Its index counts every table in
                // section 0, so adding or removing a table earlier in the template moves this
                // target.
                var table1 = document.Sections[0].Tables[125];
                // A row is appended on every pass except the last, so the template's one data row
                // grows to exactly one row per sheet row. With 3 sheet rows: pass 0 appends and
                // writes row 2, pass 1 appends and writes row 3, pass 2 appends nothing and writes
                // row 4. The appended rows land at rows 3, 4 and so on only if the template's data
                // row is the table's last row.
                if (i < checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow(true, true);
                ((WTextBody)table1[j, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table1[j, 1]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table1[j, 2]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table1[j, 3]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table1[j, 4]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            // Each MoveToBookmark must come before its InsertText. The navigator inserts at its
            // current position, so leaving out a move would put the text at the previous bookmark.
            // The values are copied as plain text from the text boxes, with no formatting or
            // checking.
            bookmarkNavigator.MoveToBookmark("SchSIIncomeTot");
            bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSITaxTot");
            bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchIFpartner");
            bookmarkNavigator.InsertText(txtNumberOfFirms.Text).ApplyCharacterFormat(characterformat);
            // When this sheet is empty, the whole partner table fill is skipped and table 129
            // keeps only its template row. The bookmarks on either side are still filled.
            if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
            {
                int num2 = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
                i = 0;
                while (i <= num2)
                {
                    // This uses the same two-row header offset as table 125. Sheet columns 0 to 6
                    // go to table columns 1 to 7, and the row number goes in column 0.
                    j = checked(i + 2);
                    var table2 = document.Sections[0].Tables[129];
                    if (i < checked(sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1))
                        table2.AddRow(true, true);
                    ((WTextBody)table2[j, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 1]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 2]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 3]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 4]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 5]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 6]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table2[j, 7]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    i = checked(i + 1);
                }
            }
            // These two bookmarks are filled after the partner rows, but they are independent of
            // them. The totals come from text boxes, not from adding up the sheet rows.
            bookmarkNavigator.MoveToBookmark("SchIFTot1");
            bookmarkNavigator.InsertText(txtTotalAmtOfShare.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchIFTot2");
            bookmarkNavigator.InsertText(txtCapitalBalance.Text).ApplyCharacterFormat(characterformat);
            // Table 137 takes nine sheet columns, 0 to 8, into table columns 1 to 9. It uses the
            // same append-all-but-last pattern, so an empty sheet leaves its template row blank.
            int num3 = sprPTI_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= num3)
            {
                j = checked(i + 2);
                var table3 = document.Sections[0].Tables[137];
                if (i < checked(sprPTI_Sheet1.NonEmptyRowCount - 1))
                    table3.AddRow(true, true);
                ((WTextBody)table3[j, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 1]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 2]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 3]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 4]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 5]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 6]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 7]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 8]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[j, 9]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            int num4 = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= num4)
            {
                // Table 139 has three header rows, so sheet row i goes to table row i + 3. Its
                // column mapping is not shifted by one: sheet columns 0 and 1 are joined with two
                // spaces into table column 1, and sheet columns 2 to 8 go into table columns 2 to
                // 8 unchanged.
                j = checked(i + 3);
                var table4 = document.Sections[0].Tables[139];
                // This is the same rule as above. The last sheet row reuses the row appended on
                // the previous pass, or the template row if the sheet has a single row.
                if (i < checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1))
                    table4.AddRow(true, true);
                ((WTextBody)table4[j, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 1]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 2]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 3]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 4]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 5]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 6]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 7]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table4[j, 8]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
        }

        /// <summary>
        /// Fills one table in section 0 and three tables in section 1 from four sheets. The method
        /// runs inside a checked block, so integer overflow in the index arithmetic throws
        /// OverflowException. The loop counter i is declared in each for statement, which hides any
        /// form member named i, so unlike WordSI this method leaves the form's counters untouched.
        /// </summary>
        private void WordIT_TDS(
          ref BookmarksNavigator bookmarkNavigator,
          ref WCharacterFormat characterformat,
          ref WordDocument document)
        {
            // If this sheet has no rows, the result is -1 and the first loop is skipped, leaving
            // table 148's template row empty.
            int num2 = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            checked
            {
                int Index1;
                // All four loops share the same pattern. They differ in the target table, the
                // starting row offset and the number of copied columns.
                for (int i = 0; i <= num2; ++i)
                {
                    // Table 148 has four header rows, so the first sheet row is written to row 4.
                    // Five sheet columns, 0 to 4, go into table columns 1 to 5.
                    Index1 = i + 4;
                    var table1 = document.Sections[0].Tables[148];
                    // Appending on every pass except the last keeps the table's data rows equal to
                    // the sheet's row count. A sheet with one row appends nothing and writes only
                    // into the template row at index 4.
                    if (i < checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1))
                        table1.AddRow(true, true);
                    ((WTextBody) table1[Index1, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table1[Index1, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table1[Index1, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table1[Index1, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table1[Index1, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table1[Index1, 5]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
                // The next three tables are looked up in section 1, so their indices count only
                // that section's tables. Each has five header rows, so data starts at row 5.
                int num3 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num3; ++i)
                {
                    Index1 = i + 5;
                    // Table 26 takes seventeen sheet columns, 0 to 16, into table columns 1 to 17.
                    // The template row must have eighteen cells, or the higher column indexes will
                    // fail.
                    var table2 = document.Sections[1].Tables[26];
                    if (i < checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1))
                        table2.AddRow(true, true);
                    ((WTextBody) table2[Index1, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table2[Index1, 17]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                }
                // This sheet feeds table 27, the widest of these tables. Eighteen sheet columns, 0
                // to 17, go into table columns 1 to 18, after the serial number in column 0.
                int num4 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num4; ++i)
                {
                    Index1 = i + 5;
                    // The table is fetched anew on each pass, as in the other loops. Only the last
                    // pass skips AddRow, so with 2 sheet rows a row is appended once and rows 5
                    // and 6 are written.
                    var table3 = document.Sections[1].Tables[27];
                    if (i < checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1))
                        table3.AddRow(true, true);
                    ((WTextBody) table3[Index1, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 17]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table3[Index1, 18]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
                }
                // The last sheet feeds table 28 in section 1. Eleven sheet columns, 0 to 10, go
                // into table columns 1 to 11, starting at row 5.
                int num5 = sprTCS_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num5; ++i)
                {
                    Index1 = i + 5;
                    var table4 = document.Sections[1].Tables[28];
                    // On the final pass no row is appended. Without this check, the table would
                    // end with one extra empty row.
                    if (i < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
                        table4.AddRow(true, true);
                    ((WTextBody) table4[Index1, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody) table4[Index1, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                }
            }
        }
    }
}
