/*
 * Copies values from the form's text boxes, combo box and FarPoint spreadsheet sheets into a
 * Syncfusion DocIO WordDocument that has been opened from a template. Single values are written at
 * named bookmarks through the shared BookmarksNavigator, and every inserted run gets the same
 * WCharacterFormat passed in by the caller. Lists of variable length are written into tables that
 * are found by their position among the tables of the document's first section, and each table
 * grows by one row for every sheet row beyond the first. The caller must have bound the navigator
 * to the same document before calling, and neither method saves the document.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using System.Net.Mail;
using System.Net.NetworkInformation;
using System.Security.Permissions;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {



        /// <summary>
        /// Writes the SchAMT and SchAMTC bookmarks from text boxes and fixed cells of
        /// sprSchAMTC_Sheet1, then fills the tables at positions 65, 66 and 75 from three sheets.
        /// Each MoveToBookmark repositions the navigator on its own, so the bookmark blocks could
        /// run in any order, but every named bookmark has to exist in the template for its value to
        /// land. The table loops run last and only add rows, so they do not move any bookmark used
        /// earlier.
        /// </summary>
        private void WordAMT_SI_SPI_PTI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // The first four values come straight from text boxes, as the text the user sees, with
            // no number parsing or formatting.
            bookmarkNavigator.MoveToBookmark("SchAMT1");  
            bookmarkNavigator.InsertText(txtAMTTotInc.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMT2a");
            bookmarkNavigator.InsertText(txtAMTAdj.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMT3");
            bookmarkNavigator.InsertText(txtAMTTotAdj.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMT4");
            bookmarkNavigator.InsertText(txtAMTJC.Text).ApplyCharacterFormat(characterformat);

            // Column 5 of the sheet supplies these single values: rows 0, 1 and 2, then rows 22
            // and 23. Rows 7 to 21 of the same column go to the SchAMTC4D bookmarks further down.
            bookmarkNavigator.MoveToBookmark("SchAMTC1");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTC2");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTC3");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTC5");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[22, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTC6");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[23, 5].Text).ApplyCharacterFormat(characterformat);


            // From here the grid from row 7 to row 21 is copied one column at a time: column 1 to
            // the B1x, B4x and B12x bookmarks, column 2 to B2x, column 3 to B3x, column 4 to the C
            // bookmarks and column 5 to the D bookmarks. Bookmark suffixes do not follow the row
            // numbers, so a change to the sheet layout means checking each pair by hand.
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
            bookmarkNavigator.MoveToBookmark("SchAMTCB125");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTCB126");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 1].Text).ApplyCharacterFormat(characterformat);

            // Rows 20 and 21 of column 1 are written after rows 16 to 19, at bookmarks B17 and
            // B18.
            bookmarkNavigator.MoveToBookmark("SchAMTC4B17");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[20, 1].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTC4B18");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[21, 1].Text).ApplyCharacterFormat(characterformat);

            // Column 2 covers rows 7 to 19 here and row 21 below; no bookmark in this block reads
            // row 20 of column 2.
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
            bookmarkNavigator.MoveToBookmark("SchAMTCB225");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTCB226");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 2].Text).ApplyCharacterFormat(characterformat);

            // Row 21 of column 2 goes to B28, which sits between the B27 and B29 names used for
            // rows 13 and 14.
            bookmarkNavigator.MoveToBookmark("SchAMTC4B28");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[21, 2].Text).ApplyCharacterFormat(characterformat);

            // Column 3 follows the same pattern as column 2: rows 7 to 19, then row 21, with row
            // 20 not copied.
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
            bookmarkNavigator.MoveToBookmark("SchAMTCB325");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTCB326");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 3].Text).ApplyCharacterFormat(characterformat);

            // Row 21 of column 3 goes to B38.
            bookmarkNavigator.MoveToBookmark("SchAMTC4B38");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[21, 3].Text).ApplyCharacterFormat(characterformat);

            // Column 4 covers rows 7 to 20; row 20 is handled separately below and row 21 of this
            // column is not copied.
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
            bookmarkNavigator.MoveToBookmark("SchAMTCC25");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTCC26");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);


            // Row 20 of column 4 goes to C8, between the C7 and C9 names used for rows 13 and 14.
            bookmarkNavigator.MoveToBookmark("SchAMTC4C8");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[20, 4].Text).ApplyCharacterFormat(characterformat);

            // Column 5 covers the full range, rows 7 to 21, with rows 20 and 21 handled after the
            // B45 and D23 to D26 bookmarks.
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
            bookmarkNavigator.MoveToBookmark("SchAMTCD25");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchAMTCD26");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[19, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D9");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D10");
            bookmarkNavigator.InsertText(sprSchAMTC_Sheet1.Cells[21, 5].Text).ApplyCharacterFormat(characterformat);
            // The loop reads sheet rows 0 through NonEmptyRowCount - 1. With an empty sheet the
            // bound is -1 and the body never runs, so the template's data row stays blank.
            // Conversions.ToShort throws an OverflowException if the count goes beyond the range
            // of a short.
            var loopTo = Conversions.ToShort(sprMinorIncome_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // Sheet row i goes to table row i + 2, so table rows 0 and 1 are left as the
                // template has them and the first data row is row 2.
                var j = Conversions.ToShort(i + 2);
                // The table is found by its index among all tables in section 0, so adding or
                // removing a table before it in the template would send this data to a different
                // table. The lookup is repeated on each pass but returns the same table every
                // time.
                var Table = document.Sections[0].Tables[65];
                // A row is appended on every pass except the last, which adds count - 1 rows. This
                // relies on the template already holding exactly one data row at index 2. For
                // example, with 3 sheet rows, passes 0 and 1 append rows, the table grows from 3
                // rows to 5, and rows 2, 3 and 4 are filled.
                if (i < Conversions.ToInteger(sprMinorIncome_Sheet1.NonEmptyRowCount - 1))
                {
                    Table.AddRow(true, true);
                }
                // Column 0 gets a running serial number starting at 1 rather than a sheet value;
                // sheet columns 0 to 4 then shift right into table columns 1 to 5.
                Table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Text is added as a new paragraph in each cell, using the cell's displayed text
                // from the sheet.
                Table[j, 1].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[Conversions.ToInteger(i), 0].Text).ApplyCharacterFormat(characterformat);
                Table[j, 2].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[Conversions.ToInteger(i), 1].Text).ApplyCharacterFormat(characterformat);
                Table[j, 3].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[Conversions.ToInteger(i), 2].Text).ApplyCharacterFormat(characterformat);
                Table[j, 4].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[Conversions.ToInteger(i), 3].Text).ApplyCharacterFormat(characterformat);
                Table[j, 5].AddParagraph().AppendText(sprMinorIncome_Sheet1.Cells[Conversions.ToInteger(i), 4].Text).ApplyCharacterFormat(characterformat);
            }

            // These two totals come from text boxes, not from the sheet, so they show whatever the
            // form last displayed and are not recomputed from the rows written above.
            bookmarkNavigator.MoveToBookmark("SchSITot1");
            bookmarkNavigator.InsertText(txtSIincTot.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSITot2");
            bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);

            // Same pattern as the table above: sheet rows map to table 66 from row 2, with a
            // serial number in column 0 and sheet columns 0 to 4 in table columns 1 to 5.
            var loopTo1 = Conversions.ToShort(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                var j = Conversions.ToShort(i + 2);
                // Position 66 directly follows the table used above, so both depend on the
                // template keeping that order.
                var Table = document.Sections[0].Tables[66];
                if (i < Conversions.ToInteger(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1))
                {
                    Table.AddRow(true, true);
                }
                Table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                Table[j, 1].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[Conversions.ToInteger(i), 0].Text).ApplyCharacterFormat(characterformat);
                Table[j, 2].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[Conversions.ToInteger(i), 1].Text).ApplyCharacterFormat(characterformat);
                Table[j, 3].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[Conversions.ToInteger(i), 2].Text).ApplyCharacterFormat(characterformat);
                Table[j, 4].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[Conversions.ToInteger(i), 3].Text).ApplyCharacterFormat(characterformat);
                Table[j, 5].AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[Conversions.ToInteger(i), 4].Text).ApplyCharacterFormat(characterformat);
            }
            // Table 75 starts its data at row 3 and has ten columns: a serial number followed by
            // sheet columns 0 to 8.
            var loopTo2 = Conversions.ToShort(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo2; i++)
            {
                // An offset of 3 leaves table rows 0 to 2 as the template has them; a 2-row sheet
                // fills rows 3 and 4 after appending one row.
                var j = Conversions.ToShort(i + 3);
                var Table = document.Sections[0].Tables[75];
                // As in the loops above, count - 1 rows are appended, so the template must hold
                // one data row at index 3.
                if (i < Conversions.ToInteger(sprPTI_Sheet1.NonEmptyRowCount - 1))
                {
                    Table.AddRow(true, true);
                }
                Table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                Table[j, 1].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 0].Text).ApplyCharacterFormat(characterformat);
                Table[j, 2].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 1].Text).ApplyCharacterFormat(characterformat);
                Table[j, 3].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 2].Text).ApplyCharacterFormat(characterformat);
                Table[j, 4].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 3].Text).ApplyCharacterFormat(characterformat);
                Table[j, 5].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 4].Text).ApplyCharacterFormat(characterformat);
                // Columns 6 to 9 continue the same one-column shift: table column n gets sheet
                // column n - 1.
                Table[j, 6].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 5].Text).ApplyCharacterFormat(characterformat);
                Table[j, 7].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 6].Text).ApplyCharacterFormat(characterformat);
                Table[j, 8].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 7].Text).ApplyCharacterFormat(characterformat);
                Table[j, 9].AddParagraph().AppendText(sprPTI_Sheet1.Cells[Conversions.ToInteger(i), 8].Text).ApplyCharacterFormat(characterformat);
            }
        }

        /// <summary>
        /// Fills the tables at positions 76 and 78 from two sheets, then writes the SchTR bookmarks
        /// from text boxes and marks a yes or no box from cboTR. It uses the same row-growing
        /// pattern as WordAMT_SI_SPI_PTI and depends on the same fixed table positions in the
        /// template.
        /// </summary>
        private void WordFSI_TR(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Sheet rows 0 through NonEmptyRowCount - 1 are copied; an empty sheet gives a bound
            // of -1, the loop body does not run, and table 76 keeps its template rows unchanged.
            var loopTo = Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // Data starts at table row 3, and count - 1 rows are appended because the template
                // holds one data row there.
                var j = Conversions.ToShort(i + 3);
                var Table = document.Sections[0].Tables[76];
                if (i < Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1))
                {
                    Table.AddRow(true, true);
                }
                Table[j, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Table column 1 joins sheet columns 0 and 1 with two spaces, so cells "A" and "B"
                // appear as "A  B". From here on, sheet column n goes to table column n, unlike
                // the one-column shift in the other tables.
                Table[j, 1].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 1].Text).ApplyCharacterFormat(characterformat);
                Table[j, 2].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 2].Text).ApplyCharacterFormat(characterformat);
                Table[j, 3].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 3].Text).ApplyCharacterFormat(characterformat);
                Table[j, 4].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 4].Text).ApplyCharacterFormat(characterformat);
                Table[j, 5].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 5].Text).ApplyCharacterFormat(characterformat);
                Table[j, 6].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 6].Text).ApplyCharacterFormat(characterformat);
                Table[j, 7].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 7].Text).ApplyCharacterFormat(characterformat);
                Table[j, 8].AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[Conversions.ToInteger(i), 8].Text).ApplyCharacterFormat(characterformat);
            }

            // k holds the target row of table 78 and is set on each pass; its value after the loop
            // is not read again.
            short k = 0;

            // Table 78 gets no serial column: sheet columns 0 to 5 go directly to table columns 0
            // to 5.
            var loopTo1 = Conversions.ToShort(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                // Data starts at table row 4, leaving rows 0 to 3 as the template has them. With 3
                // sheet rows, two rows are appended and rows 4, 5 and 6 are filled.
                k = Conversions.ToShort(i + 4);
                var Table = document.Sections[0].Tables[78];
                // As elsewhere, a row is appended on every pass except the last, so the template
                // must hold one data row at index 4.
                if (i < Conversions.ToInteger(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1))
                {
                    Table.AddRow(true, true);
                }
                Table[k, 0].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 0].Text).ApplyCharacterFormat(characterformat);
                Table[k, 1].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 1].Text).ApplyCharacterFormat(characterformat);
                Table[k, 2].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 2].Text).ApplyCharacterFormat(characterformat);
                Table[k, 3].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 3].Text).ApplyCharacterFormat(characterformat);
                Table[k, 4].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 4].Text).ApplyCharacterFormat(characterformat);
                Table[k, 5].AddParagraph().AppendText(sprITR2SchdTR_Sheet1.Cells[Conversions.ToInteger(i), 5].Text).ApplyCharacterFormat(characterformat);
            }

            // The two totals and the amounts below are copied as displayed text, with no check
            // against the table rows written above.
            bookmarkNavigator.MoveToBookmark("SchTRTotal1");
            bookmarkNavigator.InsertText(txtTotTaxOnFSI.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTRTotal2");
            bookmarkNavigator.InsertText(txtTxReliefUS90A.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTR2");
            bookmarkNavigator.InsertText(txtTotIncDTAAppl.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTR3");
            bookmarkNavigator.InsertText(txtTotIncDTANotAppl.Text).ApplyCharacterFormat(characterformat);

            // Index 0 ticks the SchTRYes box. Any other index, including -1 when nothing is
            // selected, ticks SchTRNo, so exactly one of the two boxes gets a mark.
            if (cboTR.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchTRYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                // The same check-mark character is used for both choices; only the target bookmark
                // differs.
                bookmarkNavigator.MoveToBookmark("SchTRNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            // These last two text boxes fill SchTR4a and SchTR4b, and they are written whatever
            // was chosen in cboTR.
            bookmarkNavigator.MoveToBookmark("SchTR4a");
            bookmarkNavigator.InsertText(txtTotalTaxRefund.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTR4b");
            bookmarkNavigator.InsertText(txtTaxReliefAY.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
