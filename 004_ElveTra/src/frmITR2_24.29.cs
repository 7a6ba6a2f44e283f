/*
 * Fills the asset schedule tables of a Syncfusion Word document with rows copied from ten FarPoint
 * Spread sheets on the form. WordFA walks the sheets one after another. For each sheet row up to
 * NonEmptyRowCount - 1, it grows the matching table in section index 1 (tables 6 through 15) and
 * writes a serial number and that row's cell text into the table's cells. Each sheet has its own
 * column mapping: some Word columns join two sheet cells with two spaces, and some shift or swap
 * sheet columns. All text gets the one character format passed in, and the passed document is
 * changed in place.
 */
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;

using System.Windows.Forms;

using Microsoft.Office.Interop.Word;
using Syncfusion.DocToPDFConverter;


using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using ElvaTec;
using Newtonsoft.Json;
using OpenQA.Selenium;
using Label = System.Windows.Forms.Label;
using SaveFileDialog = System.Windows.Forms.SaveFileDialog;
using static ElveTra.frmITR2_24;
using Button = System.Windows.Forms.Button;

namespace ElveTra
{
    public partial class frmITR2_24
    {

        #region ITR2AssetSchedules 2024
        /// <summary>
        /// Copies every schedule sheet into its table. The document must already hold at least 16
        /// tables in its second section, each with its header rows and one data row in place. The
        /// blocks share nothing but the document, the format and the reused counters r and q, so
        /// each block can be edited or reordered without touching the others. Each block writes
        /// only to its own fixed table index.
        /// </summary>
        private void WordFA(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // r is the zero-based sheet row being copied. q is the last sheet row index to copy.
            // Both are reassigned at the start of each block.
            int r;
            int q;

            // WDITR2SchFAA
            q = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
            // Counting restarts at sheet row 0 for each block; r otherwise still holds the
            // previous block's end value.
            r = 0;
            // Inclusive bound, so rows 0 to q are copied. For a sheet with NonEmptyRowCount 0, q
            // is -1, the body never runs, and the template table is left untouched.
            while (r <= q)
            {
                int r0;
                // Table row index for sheet row r. This table's first data row is index 4, so rows
                // 0 to 3 (its headers) are never written. Example: sheet row 2 lands in table row
                // 6.
                r0 = r + 4;

                // Tables are taken by position in section index 1, so adding or removing a table
                // before this one in the template shifts every mapping below. The same table is
                // fetched on each pass.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[6];

                // Appends a row for every sheet row except the last, because the template already
                // supplies the first data row. With 3 sheet rows (q = 2), rows are added when r is
                // 0 and 1 and not when r is 2. The table gains 2 rows, and r0 values 4, 5 and 6
                // all exist. This arithmetic holds when the data row is the table's last row,
                // since AddRow appends at the end.
                if (r < sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                // Column 0 gets a 1-based serial number: sheet row 0 prints "1". AddParagraph adds
                // a new paragraph to the cell, so any text already in the template cell stays
                // above it.
                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Column 1 joins sheet columns 0 and 1 with two spaces. If either cell is empty,
                // the other value still appears with the spaces beside it.
                table[r0, 1].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FAA_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                // From here on, Word column k takes sheet column k, up to column 10. The shared
                // format is applied to each appended text range.
                table[r0, 2].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                // Moves to the next sheet row. The loop ends after row q.
                r = r + 1;
            }

            // WDITR2SchFA2
            q = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
            // Same traversal as above, for the second sheet.
            r = 0;
            while (r <= q)
            {
                int r0;
                // This table also keeps four header rows, so data starts at row index 4.
                r0 = r + 4;

                // Table index 7 holds this sheet; it has 12 columns, one more than the table
                // above.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[7];

                // Same rule: grow by NonEmptyRowCount - 1 rows, reusing the template row for the
                // first sheet row.
                if (r < sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Serial in column 0 and the joined sheet columns 0 and 1 in column 1, as in every
                // block except the one for table 13.
                table[r0, 1].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA2_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                // Word column 10 takes sheet column 11, and Word column 11 takes sheet column 10.
                // These two are crossed, unlike columns 2 to 9, which map one to one.
                table[r0, 10].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);

                table[r0, 11].AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFA3
            q = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the third sheet.
            r = 0;
            while (r <= q)
            {
                int r0;
                // This table has only three header rows, so data starts at row index 3. Sheet row
                // 0 fills table row 3, and sheet row 5 fills row 8.
                r0 = r + 3;

                // Table index 8, filled with twelve columns.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[8];

                // Row growth follows the same last-row rule as the other blocks.
                if (r < sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Column 1 again joins sheet columns 0 and 1.
                table[r0, 1].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA3_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                // Columns 2 to 11 map one to one with sheet columns, with no crossing, in contrast
                // to the block for table 7.
                table[r0, 11].AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFA4
            q = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the fourth sheet.
            r = 0;
            while (r <= q)
            {
                int r0;
                // Like the table above, this one has three header rows, so data starts at row
                // index 3.
                r0 = r + 3;

                // Table index 9 is the narrowest one filled: eight columns, 0 to 7.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[9];

                if (r < sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Serial and joined sheet columns 0 and 1 fill the first two Word columns.
                table[r0, 1].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA4_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                // Sheet columns 2 to 7 go one to one into Word columns 2 to 7. Any sheet columns
                // after 7 are not copied.
                table[r0, 2].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                // Advances to the next row of the fourth sheet.
                r = r + 1;
            }

            // WDITR2SchFAB
            q = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for this sheet, which fills table index 10.
            r = 0;
            while (r <= q)
            {
                int r0;
                // Four header rows, so data starts at row index 4.
                r0 = r + 4;

                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[10];

                // Adds rows for all but the last sheet row, as before.
                if (r < sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Column 1 joins sheet columns 0 and 1.
                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAB_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                // Word column 3 joins sheet columns 3 and 4. Every later Word column therefore
                // reads one sheet column further right: Word column k takes sheet column k + 1.
                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 3].Text + "  " + sprITR2SchFAB_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                // Example of the shift: Word column 4 takes sheet column 5, and Word column 11
                // takes sheet column 12.
                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);

                // Last column of table 10. Twelve Word columns use thirteen sheet columns, 0 to
                // 12.
                table[r0, 11].AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 12].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFAC
            q = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the sheet filling table index 11.
            r = 0;
            while (r <= q)
            {
                int r0;
                // Four header rows, so data starts at row index 4.
                r0 = r + 4;

                // Table index 11 takes eleven columns in the same layout as the first block.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[11];

                if (r < sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }



                // Serial number first, then the joined columns in column 1.
                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAC_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                // Word columns 2 to 10 take sheet columns 2 to 10 directly.
                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFAD
            q = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the sheet filling table index 12.
            r = 0;
            while (r <= q)
            {
                int r0;
                r0 = r + 4;

                // Table index 12 uses the same eleven-column layout and four-row offset as table
                // 11.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[12];

                // Grows the table by one row for every sheet row except the last.
                if (r < sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Column 1 joins sheet columns 0 and 1, and columns 2 to 10 copy straight across.
                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAD_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFAE
            q = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the sheet filling table index 13.
            r = 0;
            while (r <= q)
            {
                int r0;
                r0 = r + 4;

                // Table index 13, with four header rows and eleven columns.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[13];

                if (r < sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                // Serial number in column 0, as in every block.
                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // This block joins no cells. Word column k takes sheet column k - 1, so sheet
                // column 0 goes to Word column 1, and sheet column 9 goes to Word column 10.
                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 0].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                // Advances to the next row of this sheet.
                r = r + 1;
            }

            // WDITR2SchFAF
            q = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the sheet filling table index 14.
            r = 0;
            while (r <= q)
            {
                int r0;
                r0 = r + 4;

                // Table index 14 packs sixteen sheet columns into twelve Word columns.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[14];

                if (r < sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Word columns 1 to 5 each join a pair of sheet columns with two spaces: (0,1),
                // (2,3), (4,5), (6,7) and (8,9).
                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                // Second pair: Word column 2 takes sheet columns 2 and 3.
                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 2].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 4].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 6].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                // Fifth and last pair: Word column 5 takes sheet columns 8 and 9.
                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 8].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                // After the pairs, Word column k takes sheet column k + 4. Word column 6 takes
                // sheet column 10, and Word column 11 takes sheet column 15.
                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);

                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 12].Text).ApplyCharacterFormat(characterformat);

                table[r0, 9].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 13].Text).ApplyCharacterFormat(characterformat);

                table[r0, 10].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 14].Text).ApplyCharacterFormat(characterformat);

                table[r0, 11].AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 15].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }

            // WDITR2SchFAG
            q = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
            // Restarts the row counter for the last sheet, which fills table index 15.
            r = 0;
            while (r <= q)
            {
                int r0;
                r0 = r + 4;

                // Table index 15 is the highest table index written, so section index 1 must
                // contain at least sixteen tables.
                Syncfusion.DocIO.DLS.WTable table = (WTable)document.Sections[1].Tables[15];

                // Same growth rule: the template row serves sheet row 0, and each later row is
                // appended.
                if (r < sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                table[r0, 0].AddParagraph().AppendText(Convert.ToString(r + 1)).ApplyCharacterFormat(characterformat);

                // Word column 1 joins sheet columns 0 and 1, and Word column 2 joins sheet columns
                // 2 and 3.
                table[r0, 1].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAG_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);

                table[r0, 2].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 2].Text + "  " + sprITR2SchFAG_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                // After the two pairs, Word column k takes sheet column k + 1. Word column 3 takes
                // sheet column 4.
                table[r0, 3].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                table[r0, 4].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                table[r0, 5].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);

                table[r0, 6].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                table[r0, 7].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);


                // Word column 8 takes sheet column 9, the last one copied for this table. Nine
                // Word columns are filled in all.
                table[r0, 8].AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);

                r = r + 1;
            }



        }
        #endregion
    }
}
