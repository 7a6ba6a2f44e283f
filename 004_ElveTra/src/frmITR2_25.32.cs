/*
 * Fills a Syncfusion DocIO Word document with the form's Schedule AMT, SI, Partial Total Income,
 * FSI and TR entries. Fixed fields are written by moving the shared bookmark navigator to a named
 * bookmark and inserting the text of a text box or spreadsheet cell there, styled with the
 * character format passed in. Variable-length schedules are copied from spreadsheet sheets into
 * tables that are found by their position in the first section. Each of these tables grows by one
 * appended row for each sheet row after the first. Both methods get the navigator, format and
 * document as parameters, read the form's controls, and write only into the document. The table
 * positions and starting rows depend on the document's layout.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using System.Xml.XPath;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{

        #region Schedule AMT, Schedule SI, SPI & Partial Total Income
        /// <summary>
        /// Writes the AMT totals, the AMT tax-credit grid and the AMT minor-income table, then the
        /// Schedule SI totals and table, then the Partial Total Income table. Every value is copied
        /// as the control's or cell's Text, so no figure is recalculated here. An empty box or cell
        /// writes an empty string at its bookmark.
        /// </summary>
        private void WordAMT_SI_SPI_PTI(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Index of the sheet row being copied in each of the loops below.
            short i;
            // Target table row: i plus the number of header rows that table keeps above its data.
            short j;

            #region Schedule AMT

            // Each InsertText writes at the bookmark moved to last, so every insert must come
            // right after its own MoveToBookmark. Reordering these pairs would put values under
            // the wrong labels.
            bookmarkNavigator.MoveToBookmark("SchAMT1");    //Part B1: Total Income
            // Part B values are taken from text boxes exactly as shown. No parsing or number
            // formatting is done before insertion.
            bookmarkNavigator.InsertText(this.txtAMTTotInc.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMT2a");    //Part B2: Increase Deduction Claimed
            bookmarkNavigator.InsertText(this.txtAMTAdj.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMT3");    //Part B3: Adjusted Total Income under AMT
            bookmarkNavigator.InsertText(this.txtAMTTotAdj.Text).ApplyCharacterFormat(characterformat);

            // Part C4 comes from its own text box and is not derived from the credit grid that
            // follows.
            bookmarkNavigator.MoveToBookmark("SchAMT4");    //Part C4:  Tax payable under section 115JC
            bookmarkNavigator.InsertText(this.txtAMTJC.Text).ApplyCharacterFormat(characterformat);

            //Part C.5: Adjustments of amount paid earlier
            bookmarkNavigator.MoveToBookmark("SchAMTC1");   // Self Assessment tax 
            // Part C.5 reads column 5 of the credit sheet at rows 0, 1, 2, 20 and 21. The rows
            // between them hold the TDS table written below.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC2");   // Tax Deducted at source
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC3");   // Total TDS
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[2, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC5");   // Tax Collected at source
            // Rows 20 and 21 come after the TDS block of rows 7 to 19 on the sheet, so these two
            // reads skip over it.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[20, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC6");   // Advance Tax
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[21, 5].Text).ApplyCharacterFormat(characterformat);

            // Table :Tax Deducted at Source on Income (Other than salary, section 195 and section 194N) as per Form 26AS
            // column a: TAN of Deductor
            bookmarkNavigator.MoveToBookmark("SchAMTC4B11");
            // Column a of the TDS table comes from sheet column 1, rows 7 to 19, with one bookmark
            // per row. The bookmark suffixes do not follow row order: 4B17 and 4B18 take rows 18
            // and 19, after 4B40, B123 and B124. The pairing is therefore set by these calls, not
            // by the names.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B12");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B13");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[9, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B14");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[10, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B15");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[11, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B16");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[12, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B19");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[13, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B20");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[14, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B40");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[15, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB123");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[16, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB124");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[17, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B17");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[18, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B18");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[19, 1].Text).ApplyCharacterFormat(characterformat);

            // column b: Total Tax Deducted
            bookmarkNavigator.MoveToBookmark("SchAMTC4B21");
            // Column b reads sheet column 2 for rows 7 to 17 and row 19. Row 18 is not read in
            // this column, and the same row pattern repeats in columns c and d.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B22");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B23");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B24");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B25");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B26");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B27");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B29");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B41");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[15, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB223");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[16, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB224");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[17, 2].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B28");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[19, 2].Text).ApplyCharacterFormat(characterformat);

            // column c: Tax Deduction for this year            
            bookmarkNavigator.MoveToBookmark("SchAMTC4B31");
            // Column c follows the same rows from sheet column 3.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[7, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B32");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[8, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B33");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[9, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B34");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[10, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B35");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[11, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B36");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[12, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B39");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[13, 3].Text).ApplyCharacterFormat(characterformat);

            // SchAMTC4B391 takes row 14, the row that SchAMTC4B20 takes in column a and
            // SchAMTC4B29 takes in column b.
            bookmarkNavigator.MoveToBookmark("SchAMTC4B391");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[14, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B42");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[15, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB323");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[16, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCB324");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[17, 3].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B38");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[19, 3].Text).ApplyCharacterFormat(characterformat);

            // column d: Brought forward deduction from Earlier Years, if any
            bookmarkNavigator.MoveToBookmark("SchAMTC4C1");
            // Column d reads sheet column 4, again rows 7 to 17 and then 19.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[7, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C2");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[8, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C3");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[9, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C4");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[10, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C5");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[11, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C6");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[12, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C7");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[13, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C9");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[14, 4].Text).ApplyCharacterFormat(characterformat);

            // Rows 15, 16 and 17 use bookmarks named outside the 4C run (4B44, C23, C24). This
            // matches the irregular names those rows have in the other columns.
            bookmarkNavigator.MoveToBookmark("SchAMTC4B44");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[15, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCC23");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[16, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCC24");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[17, 4].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4C8");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[19, 4].Text).ApplyCharacterFormat(characterformat);

            // column e: Total amount claimed this year out of (c), if any
            bookmarkNavigator.MoveToBookmark("SchAMTC4D1");
            // Column e reads sheet column 5 for every row from 7 to 19, including row 18. That
            // gives it one more bookmark than columns b, c and d.
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[7, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D2");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[8, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D3");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[9, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D4");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[10, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D5");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[11, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D6");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[12, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D7");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[13, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D8");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[14, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4B45");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[15, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCD23");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[16, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTCD24");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[17, 5].Text).ApplyCharacterFormat(characterformat);

            // Row 18 is read here, between the CD24 row and the closing row 19.
            bookmarkNavigator.MoveToBookmark("SchAMTC4D9");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[18, 5].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchAMTC4D10");
            bookmarkNavigator.InsertText(this.sprSchAMTC_Sheet1.Cells[19, 5].Text).ApplyCharacterFormat(characterformat);

            // Copies each non-empty row of the minor income sheet into table 65 of the first
            // section, starting at table row 2. Example with 3 sheet rows: i=0 appends a row and
            // writes row 2, i=1 appends and writes row 3, and i=2 appends nothing and writes row
            // 4. That leaves 3 data rows when the table started with one data row. With no
            // non-empty rows the loop never runs, and the existing data row stays empty.
            for (i = 0; i <= (this.sprMinorIncome_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                // The offset 2 skips the rows above the data in table 65.
                j = (short)(i + 2);
                // The table is looked up by position. Adding or removing any earlier table in the
                // document's first section changes which table receives these rows.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[65];
                // Skipping the append on the last pass makes the number of data rows equal the
                // sheet's row count, with no trailing empty row.
                if (i < (this.sprMinorIncome_Sheet1.NonEmptyRowCount - 1))
                {
                    // Appends a row at the end with the last row's format and its cells filled in,
                    // so row j+1 exists for the next pass.
                    table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 1]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 2]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 3]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 4]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 5]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 6]).AddParagraph().AppendText(this.sprMinorIncome_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region Schedule SI (Special Income)

            // The three SI totals come from text boxes, not from summing the sheet below. They
            // show whatever the boxes hold.
            bookmarkNavigator.MoveToBookmark("SchSITot1");
            bookmarkNavigator.InsertText(this.txtSIincTot.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSITot2");
            bookmarkNavigator.InsertText(this.txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSITot3");
            bookmarkNavigator.InsertText(this.txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);

            // Uses the same row-growing pattern, writing into table 66 from row 2. Column 0 holds
            // the serial number i+1, and sheet columns 0 to 4 go to table columns 1 to 5.
            for (i = 0; i <= (this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                j = (short)(i + 2);
                // Despite its name, table7 is the table at position 66 in the first section.
                Syncfusion.DocIO.DLS.IWTable table7 = document.Sections[0].Tables[66];
                if (i < (this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1))
                {
                    table7.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 1]).AddParagraph().AppendText(this.sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 2]).AddParagraph().AppendText(this.sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 3]).AddParagraph().AppendText(this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 4]).AddParagraph().AppendText(this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table7[j, 5]).AddParagraph().AppendText(this.sprIncChargebleIT3_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region Schedule Partial Total Income 

            // Partial Total Income rows start at table row 3 because this table keeps three rows
            // above its data. After the serial number, sheet columns 0 to 8 fill table columns 1
            // to 9.
            for (i = 0; i <= (this.sprPTI_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                j = (short)(i + 3);
                // Position 75 is fixed in code and must stay in step with the order of tables in
                // the first section.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[75];
                if (i < (this.sprPTI_Sheet1.NonEmptyRowCount - 1))
                {
                    // The append again comes before the write and is skipped on the last pass. For
                    // example, 2 sheet rows fill table rows 3 and 4.
                    table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 1]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 2]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 3]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 4]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 5]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 6]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 7]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 8]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 9]).AddParagraph().AppendText(this.sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion
        }
        #endregion

        //Schedule FSI and Schedule TR
        private void WordFSI_TR(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Same roles as in WordAMT_SI_SPI_PTI: i walks the sheet rows and j is the target
            // table row.
            short i, j;

            #region Schedule FSI

            // Copies the FSI sheet into table 76 from row 3, appending a row on every pass but the
            // last. A single sheet row therefore fills only the table's existing data row.
            for (i = 0; i <= (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                j = (short)(i + 3);
                // Sheet columns 0 and 1 are joined with two spaces into table column 1. From sheet
                // column 2 onward, each sheet column lands in the table column with the same
                // index, 2 to 8.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[76];
                if (i < (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 1]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 0].Text+"  "+ this.sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 2]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 3]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 4]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 5]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 6]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 7]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 8]).AddParagraph().AppendText(this.sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region Schedule TR 
            j = 0;

            // Schedule TR rows go to table 78 from row 4 with no serial-number column. Sheet
            // columns 0 to 5 map one-to-one onto table columns 0 to 5.
            for (i = 0; i <= (this.sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1); i += 1)
            {
                j = (short)(i + 4);
                // Table 78 is found by position, like the other tables.
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[78];
                if (i < (this.sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1))
                {
                    // The append is skipped on the final pass. For example, 2 sheet rows end up in
                    // table rows 4 and 5.
                    table.AddRow(true, true);
                }

                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 0]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 1]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 2]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 3]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 4]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)table[j, 5]).AddParagraph().AppendText(this.sprITR2SchdTR_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
            }

            // The TR totals are written after the table rows are added. Each comes from its own
            // text box rather than from the sheet.
            bookmarkNavigator.MoveToBookmark("SchTRTotal1");
            bookmarkNavigator.InsertText(this.txtTotTaxOnFSI.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTRTotal2");
            bookmarkNavigator.InsertText(this.txtTxReliefUS90A.Text).ApplyCharacterFormat(characterformat);

            // txtTotIncDTAAppl and txtTotIncDTANotAppl fill SchTR2 and SchTR3, in that order.
            bookmarkNavigator.MoveToBookmark("SchTR2");
            bookmarkNavigator.InsertText(this.txtTotIncDTAAppl.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTR3");
            bookmarkNavigator.InsertText(this.txtTotIncDTANotAppl.Text).ApplyCharacterFormat(characterformat);

            // Index 0 of cboTR ticks the Yes bookmark. Any other index, including -1 when nothing
            // is selected, ticks No, so exactly one of the two bookmarks gets the check mark.
            if (this.cboTR.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchTRYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("SchTRNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            // The 4a and 4b amounts are written whatever the Yes/No choice above.
            bookmarkNavigator.MoveToBookmark("SchTR4a");
            bookmarkNavigator.InsertText(this.txtTotalTaxRefund.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTR4b");
            bookmarkNavigator.InsertText(this.txtTaxReliefAY.Text).ApplyCharacterFormat(characterformat);
            #endregion
        }
    }
}
