/*
 * Fills a Word template, loaded through Syncfusion DocIO, with rows from FarPoint spreadsheet
 * sheets and with values from text boxes on the form. Each sheet is copied into a table found by a
 * fixed section and table index. For every non-empty sheet row, a one-based serial number goes in
 * table column 0 and the row's cells go in the columns after it, starting a fixed number of header
 * rows down. The template table must already hold one data row, so a row is appended for every
 * sheet row but the last. Totals are placed by moving a bookmark navigator to named bookmarks, and
 * all text takes the caller's character format.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using FarPoint.Win.Spread;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Writes four tables in section 0, at indexes 125, 129, 137 and 139, and five bookmark
        /// values. The caller must pass a document whose first section already contains those
        /// tables and bookmarks.
        /// </summary>
        private void WordSI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // i and j are not declared in this method, so they are members of the form. This
            // method leaves them at the last values it wrote, unlike WordIT_TDS, which declares
            // its own locals.
            i = 0;
            // Integer arithmetic in this block is checked, so an overflow in the row counters
            // throws OverflowException instead of wrapping.
            checked
            {
                // Reads sheet rows 0 through NonEmptyRowCount - 1. If the count is zero, nothing
                // is written and the template's blank data row stays as it is.
                while (i <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
                {
                    // Table rows 0 and 1 are left untouched, so sheet row 0 lands in table row 2.
                    // For example, three sheet rows fill table rows 2, 3 and 4.
                    j = i + 2;
                    // The table is chosen by its position in the first section, so adding or
                    // removing a table earlier in the template changes which table receives these
                    // rows.
                    var @SchIncomeTable = document.Sections[0].Tables[125];
                    // A row is added for every sheet row except the last, because the template
                    // supplies the first data row itself. Three sheet rows give two AddRow calls,
                    // which makes rows 2 to 4 available. AddRow with both flags true copies the
                    // last row's formatting and creates its cells, so the row exists before the
                    // writes below index it.
                    if (i < sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
                        @SchIncomeTable.AddRow(true, true);

                    // Column 0 holds a one-based serial number, so sheet row 0 is numbered 1.
                    @SchIncomeTable[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    // Sheet column k goes into table column k+1, shifted right by the serial
                    // number. Each text is added as a new paragraph in the cell.
                    @SchIncomeTable[j, 1].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @SchIncomeTable[j, 2].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @SchIncomeTable[j, 3].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @SchIncomeTable[j, 4].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }

                // Totals are copied verbatim from the text boxes, so whatever the boxes show is
                // what appears in the document. InsertText places the text at the bookmark, and
                // the returned range takes the shared format.
                bookmarkNavigator.MoveToBookmark("SchSIIncomeTot");
                bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);

                bookmarkNavigator.MoveToBookmark("SchSITaxTot");
                bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);

                // The firm count comes from a text box, while the detail rows for those firms come
                // from a separate sheet below. The typed number is not compared with that sheet's
                // row count.
                bookmarkNavigator.MoveToBookmark("SchIFpartner");
                bookmarkNavigator.InsertText(txtNumberOfFirms.Text).ApplyCharacterFormat(characterformat);

                // The partner table is filled only when its sheet has rows. With none, table 129
                // keeps its template contents.
                if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
                {
                    i = 0;
                    while (i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)
                    {
                        // As in the income table, data starts at table row 2, below two header
                        // rows.
                        j = i + 2;
                        var @SchIFpartner = document.Sections[0].Tables[129];
                        if (i < sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)
                            @SchIFpartner.AddRow(true, true);

                        @SchIFpartner[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                        // Seven sheet columns, 0 to 6, map to table columns 1 to 7, so the
                        // template row needs at least eight cells.
                        @SchIFpartner[j, 1].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 2].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 3].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 4].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 5].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 6].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                        @SchIFpartner[j, 7].AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                        i = i + 1;
                    }
                }

                // These two totals are located by bookmark name, so their place in the document
                // does not depend on how many rows were added to the tables.
                bookmarkNavigator.MoveToBookmark("SchIFTot1");
                bookmarkNavigator.InsertText(txtTotalAmtOfShare.Text).ApplyCharacterFormat(characterformat);

                bookmarkNavigator.MoveToBookmark("SchIFTot2");
                bookmarkNavigator.InsertText(txtCapitalBalance.Text).ApplyCharacterFormat(characterformat);
                // Table 137 receives nine sheet columns, 0 to 8, in table columns 1 to 9, again
                // starting at table row 2.
                i = 0;
                while (i <= sprPTI_Sheet1.NonEmptyRowCount - 1)
                {
                    j = i + 2;
                    var @partner_introduced_capital = document.Sections[0].Tables[137];
                    if (i < sprPTI_Sheet1.NonEmptyRowCount - 1)
                        @partner_introduced_capital.AddRow(true, true);

                    @partner_introduced_capital[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    @partner_introduced_capital[j, 1].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 2].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 3].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 4].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 5].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 6].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 7].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 8].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    @partner_introduced_capital[j, 9].AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }

                i = 0;
                while (i <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
                {
                    // This table has three header rows, so sheet row 0 lands in table row 3.
                    j = i + 3;
                    var @FSIIndia = document.Sections[0].Tables[139];
                    if (i < sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
                        @FSIIndia.AddRow(true, true);
                    @FSIIndia[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    // Column 1 joins sheet columns 0 and 1 with two spaces, so "A" and "B" become
                    // "A  B".
                    @FSIIndia[j, 1].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    // After the joined column, sheet column k goes to table column k with no
                    // shift, ending at column 8.
                    @FSIIndia[j, 2].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 3].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 4].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 5].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 6].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 7].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    @FSIIndia[j, 8].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }
            }
        }

        /// <summary>
        /// Fills four more tables: index 148 in section 0, and indexes 26, 27 and 28 in section 1.
        /// It follows the same append-then-write pattern as WordSI, with different header offsets
        /// and widths, and inserts no bookmark text.
        /// </summary>
        private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {

            // Declared locally, so unlike WordSI this method does not touch the form-level i and
            // j.
            int i, j;
            checked
            {
                i = 0;
                while (i <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                {
                    // Four header rows come before the data, so sheet row 0 lands in table row 4.
                    // Sheet columns 0 to 4 fill table columns 1 to 5.
                    j = i + 4;
                    var @TaxDetailsTable = document.Sections[0].Tables[148];
                    if (i < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                        @TaxDetailsTable.AddRow(true, true);
                    @TaxDetailsTable[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    @TaxDetailsTable[j, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @TaxDetailsTable[j, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @TaxDetailsTable[j, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @TaxDetailsTable[j, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @TaxDetailsTable[j, 5].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }

                i = 0;
                while (i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                {
                    // Tables in the second section are counted apart from the first, so index 26
                    // counts only tables in section 1. Data starts at table row 5.
                    j = i + 5;
                    var @tds16aTable = document.Sections[1].Tables[26];
                    if (i < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                        @tds16aTable.AddRow(true, true);
                    @tds16aTable[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    // Seventeen sheet columns, 0 to 16, fill table columns 1 to 17, so the
                    // template row needs at least eighteen cells.
                    @tds16aTable[j, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    @tds16aTable[j, 17].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }

                i = 0;
                while (i <= sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                {
                    j = i + 5;
                    // Uses the same five-row header offset as the previous table. Eighteen sheet
                    // columns, 0 to 17, go to table columns 1 to 18.
                    var @tds26qbTable = document.Sections[1].Tables[27];
                    if (i < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                        @tds26qbTable.AddRow(true, true);
                    @tds26qbTable[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    @tds26qbTable[j, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 17].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                    @tds26qbTable[j, 18].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }

                i = 0;
                while (i <= sprTCS_Sheet1.NonEmptyRowCount - 1)
                {
                    j = i + 5;
                    // The last table starts at table row 5 and takes ten sheet columns, 0 to 9, in
                    // table columns 1 to 10.
                    var @tcsTable = document.Sections[1].Tables[28];
                    if (i < sprTCS_Sheet1.NonEmptyRowCount - 1)
                        @tcsTable.AddRow(true, true);
                    @tcsTable[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                    @tcsTable[j, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 8].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 9].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 10].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                    @tcsTable[j, 11].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    i = i + 1;
                }
            }
        }
    }
}
