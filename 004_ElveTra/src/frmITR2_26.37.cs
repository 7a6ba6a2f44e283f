/*
 * Copies the rows of ten spreadsheet sheets into ten consecutive tables, at indices 6 through 15
 * of the second section of a Word document, with one table per sheet and one Word row per sheet
 * row. Every part follows the same pattern. It fetches the table by position, grows it by one row
 * ahead of every sheet row except the last, and writes a serial number and the sheet's cell texts
 * into fixed table columns, all in one shared character format. The tables must already hold their
 * header rows and one empty data row, because the code only appends rows and fills cells. The
 * parts differ only in sheet, table, header offset and how sheet columns are mapped or joined into
 * table columns.
 */
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Fills the schedule tables of document in place, and every run it writes gets
        /// characterformat. document needs at least two sections, and Sections[1] needs at least
        /// sixteen tables, or the indexing below throws. The single counter r is shared by all
        /// loops but reset by each for header, so each part starts from sheet row 0 whatever the
        /// previous part did.
        /// </summary>
        private void WordFA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            ////[START SCHEDUAL FA]    
            #region [SCHEDULE FA PART A]
            //// [TABLE FA Start]
            //// launch table number 7
            //// FA Schedule FA
            int r = 0;
            // Part A copies sheet columns 2 to 10 one to one into table columns 2 to 10. Column 0
            // gets the one-based serial r + 1, and column 1 gets sheet columns 0 and 1 joined by
            // two spaces. When NonEmptyRowCount is 0 the body never runs, and the template's blank
            // data row stays empty.
            for (r = 0; r <= sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Rows 0 to 3 of this table are headers, so the first sheet row lands on the
                // template's existing blank data row at index 4.
                var row = r + 4;
                // Tables are found by position in the section, so inserting or removing a table
                // before this one in the template shifts every index used in this method.
                var table = document.Sections[1].Tables[6];
                // The row for the last sheet row already exists, so one row fewer than
                // NonEmptyRowCount is appended. For 3 sheet rows, r = 0 adds a row and writes row
                // 4, r = 1 adds another and writes row 5, and r = 2 adds nothing and writes row 6.
                // That leaves rows 4 to 6 filled and no spare blank row at the end.
                if (r < (sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1))
                {
                    // AddRow appends at the end of the table, and the two true arguments ask for
                    // the template row's formatting and for cells to be created. The row added in
                    // pass r is the one written in pass r + 1, at index r + 5.
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FAA_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE FA PART A2]
            //// [FA A2]
            for (r = 0; r <= sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part A2 has twelve table columns. Sheet columns 2 to 9 go one to one into table
                // columns 2 to 9. Then sheet column 11 goes to table column 10 and sheet column 10
                // to table column 11, so the last two values appear in swapped order.
                var row = r + 4;
                // Table 7, the next position after Part A's table; each later part moves on by
                // one.
                var table = document.Sections[1].Tables[7];
                // Same growth rule as Part A: N sheet rows append N - 1 Word rows, and the
                // template's blank row takes the first write.
                if (r < (sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1))
                {
                    // Must run before the cell writes of the next pass, which index row r + 5 and
                    // would fail if it did not yet exist.
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA2_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 11]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE FA PART A3]
            //// [FA A3]
            for (r = 0; r <= sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part A3's template has three header rows, so the first sheet row goes to table
                // row 3 instead of 4. Sheet columns 0 and 1 are joined into table column 1, and
                // sheet columns 2 to 11 are copied one to one.
                var row = r + 3;
                // Table 8. Its first data row must sit at index 3 to match the offset above.
                var table = document.Sections[1].Tables[8];
                // With a single sheet row nothing is appended and only the template row at index 3
                // is filled.
                if (r < (sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA3_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 11]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE FA PART A4]
            //// [FA A4]
            for (r = 0; r <= sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part A4 also starts at row 3 but fills only eight table columns. The serial goes
                // in column 0, sheet columns 0 and 1 are joined in column 1, and sheet columns 2
                // to 7 go one to one. Sheet columns past 7 are not copied.
                var row = r + 3;
                // Table 9, which needs at least eight cells per row for the writes below.
                var table = document.Sections[1].Tables[9];
                // The row count is read again on every pass, so the bound and this test always use
                // the sheet's current NonEmptyRowCount.
                if (r < (sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 0].Text + "  " + sprSchITR2FA4_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART B]
            //// [FAB] 
            for (r = 0; r <= sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part B returns to a header offset of 4. Two joins shift the mapping: table
                // column 1 gets sheet columns 0 and 1, and table column 3 gets sheet columns 3 and
                // 4. From there table column c takes sheet column c + 1, ending with sheet column
                // 12 in table column 11. For example, "X" in sheet column 3 and "Y" in column 4 of
                // sheet row 0 become "X  Y" in table row 4, column 3.
                var row = r + 4;
                // Table 10, which must have twelve columns to receive indices 0 to 11.
                var table = document.Sections[1].Tables[10];
                if (r < (sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1))
                {
                    // The appended row copies the layout of the row above, so later rows keep the
                    // same twelve cells.
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAB_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 3].Text + "  " + sprITR2SchFAB_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 11]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[r, 12].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART C]
            //// [FAC] 
            for (r = 0; r <= sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part C has eleven table columns. Sheet columns 0 and 1 are joined into column 1,
                // and sheet columns 2 to 10 are copied one to one.
                var row = r + 4;
                // Table 11. Its header count must stay at four for row r + 4 to hit the first data
                // row.
                var table = document.Sections[1].Tables[11];
                if (r < (sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAC_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART D]
            //// [FAD]
            for (r = 0; r <= sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part D uses the same column layout as Part C, but on table 12 and reading its
                // own sheet.
                var row = r + 4;
                // Table 12, the seventh table this method fills.
                var table = document.Sections[1].Tables[12];
                if (r < (sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAD_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART E]
            //// [FAE]
            for (r = 0; r <= sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part E joins nothing: sheet column c goes to table column c + 1. Sheet columns 0
                // to 9 therefore fill table columns 1 to 10 next to the serial number.
                var row = r + 4;
                // Table 13, also with four header rows.
                var table = document.Sections[1].Tables[13];
                if (r < (sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART F]
            //// [FAF]
            for (r = 0; r <= sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part F joins five pairs. Table column k, for k from 1 to 5, gets sheet columns
                // 2k - 2 and 2k - 1 separated by two spaces; for example, column 3 gets sheet
                // columns 4 and 5. After that table column c takes sheet column c + 4, ending with
                // sheet column 15 in table column 11.
                var row = r + 4;
                // Table 14. This part reads sixteen sheet columns, the widest read in the method.
                var table = document.Sections[1].Tables[14];
                if (r < (sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 2].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 4].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 6].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 8].Text + "  " + sprITR2SchFAF_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 9]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 10]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 11]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[r, 15].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion

            #region [SCHEDULE SCH-FA PART G]
            //// [FAG]
            for (r = 0; r <= sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1; r++)
            {
                // Part G has nine table columns. Sheet columns 0 and 1 are joined into table
                // column 1, and columns 2 and 3 into column 2. Table column c then takes sheet
                // column c + 1 for c from 3 to 8.
                var row = r + 4;
                // Table 15, the last table filled, so Sections[1] must hold at least sixteen
                // tables.
                var table = document.Sections[1].Tables[15];
                // With NonEmptyRowCount 2, r = 0 adds a row and writes row 4, and r = 1 writes
                // that added row 5 without adding.
                if (r < (sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[row, 0]).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 1]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 0].Text + "  " + sprITR2SchFAG_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 2]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 2].Text + "  " + sprITR2SchFAG_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 3]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 4]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[row, 5]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 6]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 7]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[row, 8]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[r, 9].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion
        }
    }
}
