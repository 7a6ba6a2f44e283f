/*
 * Copies five grid sheets into fixed tables of a Syncfusion DocIO Word document: advance tax and
 * TDS-16 go into the first section, while TDS16A, TDS26QB and TCS go into the second. Each loop
 * walks the non-empty rows of one sheet and grows its target table by one row per data row after
 * the first. It writes a 1-based serial number in column 0 and the sheet's cell texts in the
 * columns after it. The code depends on the template's layout: table indexes, the number of header
 * rows above the first data row, and one existing blank data row per table.
 */
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// None of the three ref parameters is reassigned. The same characterformat is applied to
        /// every piece of text appended. Section 0 must hold at least 96 tables and section 1 at
        /// least 5, or the fixed Tables indexes throw.
        /// </summary>
        private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            //ITR-2 Schedule -TDS-16 & Advance Tax
            int i, j;
            // Each loopTo holds the last row index, computed once when its loop starts. When
            // NonEmptyRowCount is 0 this is -1, the body never runs, and the table keeps its blank
            // template row.
            int loopTo, loopTo1, loopTo2, loopTo3, loopTo4;
            // The advance-tax loop reads sheet columns 1 to 4 and skips column 0, while the other
            // four loops start reading at column 0.
            for (i = 0, loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                // The first data row sits below two header rows. For example, sheet row i = 0 is
                // written to table row 2 and i = 1 to table row 3.
                j = i + 2;

                // Access the 93rd table in the first section
                var table = document.Sections[0].Tables[92]; // Index starts from 0; hence, 92 corresponds to the 93rd table

                // Add a new row to the table
                if (i < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1) // Avoid adding an extra row at the end
                {
                    // AddRow appends at the table's end, copying the last row's formatting and
                    // creating its cells. A row is added only while more sheet rows follow,
                    // because the template already supplies the first data row. With 3 sheet rows,
                    // two rows are added, so a table with rows 0 to 2 grows to rows 0 to 4, and
                    // rows 2, 3 and 4 are filled. This works only if the template's data row is
                    // the table's last row.
                    table.AddRow(true, true);
                }

                // Each cell is cast to WTextBody so a paragraph can be appended to it. The serial
                // number is i + 1, so numbering starts at 1 whatever the sheet holds.
                var paragraph = ((WTextBody)table[j, 0]).AddParagraph();

                // Set the text
                paragraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            // TDS-16 uses the table at index 95 of section 0 and maps sheet columns 0 to 3 onto
            // document columns 1 to 4. Column 0 stays free for the serial number.
            for (i = 0, loopTo1 = sprTDS16_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
            {
                // Here the first data row sits below three header rows, so sheet row i = 0 is
                // written to table row 3.
                j = i + 3;

                // Access the 96th table in the first section
                var table = document.Sections[0].Tables[95];

                // Add a new row to the table
                if (i < sprTDS16_Sheet1.NonEmptyRowCount - 1) // Avoid adding an extra row at the end
                {
                    // This follows the same rule as the advance-tax loop: with N sheet rows, N - 1
                    // rows are appended, and the template's own data row takes the first one.
                    table.AddRow(true, true);
                }

                var paragraph = ((WTextBody)table[j, 0]).AddParagraph();

                // Set the text
                paragraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            }
            // 'TDS16A
            for (i = 0, loopTo2 = sprTDS16A_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
            {
                // TDS16A fills the first table of section 1, whose data starts below five header
                // rows (i = 0 goes to row 5). Sheet columns 0 to 15 shift by one into document
                // columns 1 to 16, so the table needs 17 columns.
                j = i + 5;

                // Access the first table in the second section
                var table = document.Sections[1].Tables[0];

                // Add a new row to the table
                if (i < sprTDS16A_Sheet1.NonEmptyRowCount - 1) // Avoid adding an extra row at the end
                {
                    // Every appended row copies the previous last row, so each new row has the
                    // same 17 cells the writes below index into.
                    table.AddRow(true, true);
                }

                var paragraph = ((WTextBody)table[j, 0]).AddParagraph();

                // Set the text
                paragraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
            }
            // 'TDS26QB
            for (i = 0, loopTo3 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1; i <= loopTo3; i++)
            {
                // TDS26QB fills the third table of section 1, with the same shape as TDS16A: five
                // header rows and 16 sheet columns written after the serial column.
                j = i + 5;

                // Access the third table in the second section
                var table = document.Sections[1].Tables[2];

                // Add a new row to the table
                if (i < sprTDS26QB_Sheet1.NonEmptyRowCount - 1) // Avoid adding an extra row at the end
                {
                    // Each new row is added before its cells are written, so table row j always
                    // exists when it is indexed.
                    table.AddRow(true, true);
                }

                // The paragraph is kept in a local only so the serial number can be appended. The
                // other cells chain AddParagraph and AppendText directly.
                var paragraph = ((WTextBody)table[j, 0]).AddParagraph();

                // Set the text
                paragraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
            }
            // 'TCS
            for (i = 0, loopTo4 = sprTCS_Sheet1.NonEmptyRowCount - 1; i <= loopTo4; i++)
            {
                // TCS fills the fifth table of section 1, again below five header rows. It carries
                // 11 sheet columns (0 to 10), so the table needs 12 columns including the serial.
                j = i + 5;

                // Access the fifth table in the second section
                var table = document.Sections[1].Tables[4];

                // Add a new row to the table
                if (i < sprTCS_Sheet1.NonEmptyRowCount - 1) // Avoid adding an extra row at the end
                {
                    // The last sheet row reuses the row added on the previous pass, or the
                    // template row when the sheet has one row. This leaves no empty row at the end
                    // of the table.
                    table.AddRow(true, true);
                }

                // Set the text
                ((WTextBody)table[j, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[j, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
