/*
 * Copies the rows of ten spreadsheet sheets on this form into ten fixed tables of a Word document,
 * one table row per non-empty sheet row. WordFA runs the same loop once per sheet. Each loop picks
 * its table by position in the document's second section, appends a row for every sheet row after
 * the first, and writes a serial number followed by the sheet's cell texts into that row. The
 * caller passes in the open document and one character format, and all text written here gets that
 * format. The tables must already exist and must already hold their first data row, because the
 * code writes to that row without adding it.
 */
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// Every block maps a sheet to a table the same way. With n non-empty rows, it appends n -
        /// 1 table rows and fills rows start to start + n - 1. For n = 3 and a start of 4, rows are
        /// added only at index 0 and 1, and table rows 4, 5 and 6 receive the data. With n = 0 the
        /// loop bound is -1, so nothing runs and the template row stays blank. The document is
        /// changed in place and nothing is returned.
        /// </summary>
        private void WordFA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Shared by all ten blocks and reassigned to the current block's table on each pass of
            // its loop.
            IWTable table;
            // Holds only the first cell's paragraph, the one carrying the serial number; the other
            // cells are filled through chained calls.
            IWParagraph paragraph;
            // index counts sheet rows from 0 and is reused by every loop; rowPosition is the
            // matching zero-based row in the Word table.
            int index, rowPosition;
            //Common fields Row Start Position
            int blockstartpos = 4;

            //Insert row based on the data available in the Sheet

            #region FA in Schedule of Foreign Assets-Financial Interest in any Entity

            var loopTo = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
            // The inclusive bound NonEmptyRowCount - 1 gives one pass per non-empty row. Cells are
            // read by index from row 0 upward, so the rows taken are the sheet's top n rows.
            for (index = 0; index <= loopTo; index++)
            {
                // Data starts at table row 4, so template rows 0 to 3 are left untouched; sheet
                // row 2 lands in table row 6.
                rowPosition = blockstartpos + index;
                // Sections[1] is the document's second section and Tables[6] is the seventh table
                // in it. Adding or removing a table before it in the template moves this block and
                // every later block onto a different table.
                table = document.Sections[1].Tables[6];

                // No row is added on the last pass because the template already holds one data row
                // at blockstartpos; adding on every pass would leave one empty row at the bottom.
                // AddRow appends at the end, so the row written in this pass already exists. With
                // n = 2, pass 0 adds row 5 and writes row 4, and pass 1 adds nothing and writes
                // row 5.
                if (index < sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                // Casting the cell to WTextBody exposes AddParagraph, which appends a new
                // paragraph to the cell rather than writing into any paragraph the template cell
                // already contains.
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Column 0 gets a 1-based serial number, so sheet row 0 prints as 1. Column 1
                // joins sheet cells 0 and 1 with two spaces, and from column 2 on each table
                // column shows the sheet cell with the same index.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 0].Text + "  " + sprSchITR2FAA_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region FA in Schedule of Foreign Assets-Financial Interest in any Entity

            // Same steps as the block above. The second sheet writes to the next table, Tables[7],
            // filling its columns 0 to 11.
            var loopTo1 = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo1; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[7];

                // Both true arguments ask DocIO to copy the last row's formatting and to create
                // the new row's cells. That gives the new row the columns the cell indexes below
                // expect.
                if (index < sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Columns 2 to 9 match the sheet index one to one. Table column 10 takes sheet
                // cell 11 and column 11 takes cell 10, so the last two sheet columns appear in the
                // opposite order in the table.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 0].Text + "  " + sprSchITR2FA2_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 11]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region FA in Schedule of Foreign Assets-Financial Interest in any Entity

            // The third sheet goes to Tables[8], also with columns 0 to 11, and every column from
            // 2 on matches its sheet index.
            var loopTo2 = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo2; index++)
            {
                // This table and Tables[9] start their data one row higher, at row 3, so the first
                // sheet row fills table row 3 and the template's existing data row must sit at
                // index 3. The checked context only guards the subtraction 4 - 1 against overflow,
                // which cannot occur here.
                rowPosition = checked(blockstartpos - 1) + index;
                table = document.Sections[1].Tables[8];

                // Same rule as before: n sheet rows give n - 1 added rows, on top of the row
                // already at index 3.
                if (index < sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 0].Text + "  " + sprSchITR2FA3_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 11]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[index, 11].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region FA in Schedule of Foreign Assets-Financial Interest in any Entity

            // The fourth sheet is written to Tables[9]. Only table columns 0 to 7 are filled, so
            // sheet cells past index 7 are not read in this block.
            var loopTo3 = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo3; index++)
            {
                // As in the block above, data begins at row 3, so sheet row 1 fills table row 4.
                rowPosition = checked(blockstartpos - 1) + index;
                table = document.Sections[1].Tables[9];

                if (index < sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Every text range, serial number included, gets the same characterformat object
                // passed in by the caller. Changing that one format changes the look of all text
                // inserted by this method.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 0].Text + "  " + sprSchITR2FA4_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat);
            }

            #endregion

            #region of Foreign Asset : Schedule of Foreign Bank Accounts

            // The bank account sheet goes to Tables[10], starting again at row 4.
            var loopTo4 = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
            // If this sheet has exactly one non-empty row, no row is added and only table row 4 is
            // written.
            for (index = 0; index <= loopTo4; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[10];

                if (index < sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Column 3 joins sheet cells 3 and 4. From column 4 on, each table column k shows
                // sheet cell k + 1, ending with column 11 showing cell 12.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 0].Text + "  " + sprITR2SchFAB_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat); // Account Number
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 3].Text + "  " + sprITR2SchFAB_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat); // Account Name and Legal Status
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Irrevocable Settle
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat); // Status of Account
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Is Benifical Set
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat); // Bank account is converted from RFC into NRE
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Closing Balance
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 11].Text).ApplyCharacterFormat(characterformat); // Gross Interest Amount
                ((WTextBody)table[rowPosition, 11]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[index, 12].Text).ApplyCharacterFormat(characterformat); // Amount earned in each country
            }

            #endregion

            #region Details of Foreign Asset : Schedule of Foreign Custodial Account

            // The custodial account sheet goes to Tables[11], columns 0 to 10. After the joined
            // column 1, table column k shows sheet cell k.
            var loopTo5 = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo5; index++)
            {
                // The row position restarts from blockstartpos because each block fills its own
                // table, independent of how many rows earlier blocks added elsewhere.
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[11];

                if (index < sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 0].Text + "  " + sprITR2SchFAC_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat); // Account Number
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat); // Name of The Institution
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Account Opening Date
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Closing Balance
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat); // Maximum Account Balance
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Gross Amount
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat); // Sale or Gross Amount Received
            }

            #endregion

            #region Details of Foreign Assets : Depository account 

            // The depository account sheet goes to Tables[12] with the same layout as the
            // custodial block: serial number, cells 0 and 1 joined, then cells 2 to 10 one to one.
            var loopTo6 = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo6; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[12];

                // Row 4 of this template table must exist before the first pass, since only rows
                // after it are added.
                if (index < sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 0].Text + "  " + sprITR2SchFAD_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat); // Account Number 
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat); // Name of the Institution
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat); // Account Opening Date
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Account Maximim Balance
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat); // Closing Balance
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Gross Amount
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat); // Earned in each country
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Held Under any Portfolio Managers
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat); // Sale or Gross Amount Reveived
            }

            #endregion

            #region Details of Foreign Assets: Details of Other Foreign Asset

            // The other foreign asset sheet goes to Tables[13], columns 0 to 10.
            var loopTo7 = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo7; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[13];

                if (index < sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Unlike the other blocks, column 1 holds only sheet cell 0, so each later table
                // column k shows sheet cell k - 1. Sheet cells 1 to 9 fill columns 2 to 10.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);// Nature of Entity
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 2].Text).ApplyCharacterFormat(characterformat);// Country Name of Code
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat); // Gross Amount Held
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat); // Gross amount earned in each country
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Gross Amount received on sale or reduction
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat); // Maximum Amount Held
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Date of Acquision
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat); // Date of disposal during period
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Are You Beneficial Beneficiarry
            }

            #endregion

            #region Details of Foreign Assets : Details of Financial Interest in any Entity

            // The financial interest sheet goes to Tables[14] and reads sixteen sheet cells (0 to
            // 15) into twelve table columns.
            var loopTo8 = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo8; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[14];

                if (index < sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Columns 1 to 5 each join a pair of sheet cells with two spaces, from cells 0 and
                // 1 up to cells 8 and 9. Column 6 therefore starts at sheet cell 10, and column 11
                // shows cell 15.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 0].Text + "  " + sprITR2SchFAF_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 2].Text + "  " + sprITR2SchFAF_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat); // EntityName and Address
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 4].Text + "  " + sprITR2SchFAF_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Entity type and company name
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 6].Text + "  " + sprITR2SchFAF_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Entity Representative and Remuneration or benefits received
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 8].Text + "  " + sprITR2SchFAF_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Address and incomed of the entity
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 10].Text).ApplyCharacterFormat(characterformat); // Country Code and Name of the Entity
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 11].Text).ApplyCharacterFormat(characterformat); // Date of Acqution or Investment
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 12].Text).ApplyCharacterFormat(characterformat); // Date of disposal during the period
                ((WTextBody)table[rowPosition, 9]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 13].Text).ApplyCharacterFormat(characterformat); // Total Investment at cost
                ((WTextBody)table[rowPosition, 10]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 14].Text).ApplyCharacterFormat(characterformat); // Gross Amount received on sale or reduction
                ((WTextBody)table[rowPosition, 11]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[index, 15].Text).ApplyCharacterFormat(characterformat); // Peak Equity Balance during the period
            }

            #endregion

            #region Foreign Asset :  Details of Income Accruing / Loss Occurring

            // The income sheet goes to Tables[15], the last table this method touches, filling
            // columns 0 to 8.
            var loopTo9 = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
            for (index = 0; index <= loopTo9; index++)
            {
                rowPosition = blockstartpos + index;
                table = document.Sections[1].Tables[15];

                // As in every block, a sheet with a single row adds nothing here and fills only
                // the template's row 4.
                if (index < sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);
                paragraph = ((WTextBody)table[rowPosition, 0]).AddParagraph();
                // Columns 1 and 2 join cells 0 and 1 and cells 2 and 3, so columns 3 to 8 show
                // sheet cells 4 to 9.
                paragraph.AppendText((index + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 1]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 0].Text + "  " + sprITR2SchFAG_Sheet1.Cells[index, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[rowPosition, 2]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 2].Text + "  " + sprITR2SchFAG_Sheet1.Cells[index, 3].Text).ApplyCharacterFormat(characterformat); // Name and Address of the Entity
                ((WTextBody)table[rowPosition, 3]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 4].Text).ApplyCharacterFormat(characterformat); // Peak Balance in HomeCurrency
                ((WTextBody)table[rowPosition, 4]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 5].Text).ApplyCharacterFormat(characterformat); // Closing Balance at the End of Year in Home Currency
                ((WTextBody)table[rowPosition, 5]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 6].Text).ApplyCharacterFormat(characterformat); // Gross Interest
                ((WTextBody)table[rowPosition, 6]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 7].Text).ApplyCharacterFormat(characterformat); // Gross Dividends
                ((WTextBody)table[rowPosition, 7]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 8].Text).ApplyCharacterFormat(characterformat); // Gross Sale Amount
                ((WTextBody)table[rowPosition, 8]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[index, 9].Text).ApplyCharacterFormat(characterformat); // Other Income     
            }

            #endregion
        }
    }
}
