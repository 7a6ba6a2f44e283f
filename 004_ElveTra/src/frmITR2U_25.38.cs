/*
 * Fills five tables of an already loaded Word template with rows read from five spreadsheet sheets
 * on the form. One method walks each sheet's non-empty rows in turn. For every sheet row it grows
 * the matching table and writes a serial number plus that row's cell texts, all in one character
 * format. Tables are found by section and position, and each loop starts writing at a fixed row
 * below the table's header rows. The template layout and the sheets' column order must therefore
 * match the indices used here. The document is changed in place; nothing is saved or returned.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs five copy loops of the same shape, one per sheet, each into its own table: a
        /// running number goes in column 0, sheet cells go in the next columns, and characterformat
        /// is applied to every text range appended. Each cell gets a new paragraph from
        /// AddParagraph rather than reusing any paragraph already in the template cell. An
        /// exception from any loop leaves the earlier tables already filled.
        /// </summary>
        private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // NonEmptyRowCount sets how many rows are copied, so blank rows inside that range are
            // copied as empty rows. When the count is 0 the loop body never runs and the table
            // keeps only its template rows.
            var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (int iSetIndex = 0, loopTo1 = loopTo; iSetIndex <= loopTo1; iSetIndex++)
            {
                // Data starts two rows below the top of table 92. The value is cast to short, so
                // in an unchecked context a sheet beyond about 32,765 rows would wrap to a
                // negative index.
                short iMRowIndex = (short)(1 + 1 + iSetIndex);
                // Tables are looked up by position in the section, so adding or removing a table
                // earlier in the template shifts which table receives this data.
                IWTable tblResult = document.Sections[0].Tables[92];
                // A row is appended on every pass except the last, so the table ends with exactly
                // one row per sheet row. Rows are appended at the end of the table, so the written
                // index only lines up when the first data row is the table's last row. For 3 sheet
                // rows: pass 0 appends row 3 and writes row 2, pass 1 appends row 4 and writes row
                // 3, and pass 2 appends nothing and writes row 4.
                if (iSetIndex < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                {
                    tblResult.AddRow(true, true);
                }

                ((WTextBody)tblResult[iMRowIndex, 0]).AddParagraph().AppendText((iSetIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[iSetIndex, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[iSetIndex, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[iSetIndex, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[iSetIndex, 4].Text).ApplyCharacterFormat(characterformat);
            }

            // The same growth rule applies to the second sheet, with source columns starting at 0.
            int loopTo2 = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (int iSetIndex = 0, loopTo3 = loopTo2; iSetIndex <= loopTo3; iSetIndex++)
            {
                // Here data starts at row 3 of the table, one row lower than the previous loop.
                short iMRowIndex = (short)(2 + 1 + iSetIndex);
                // Table 95 of the first section; as with table 92, this position depends on the
                // template's table order.
                IWTable tblResult = document.Sections[0].Tables[95];
                if (iSetIndex < sprTDS16_Sheet1.NonEmptyRowCount - 1)
                {
                    tblResult.AddRow(true, true);
                }

                ((WTextBody)tblResult[iMRowIndex, 0]).AddParagraph().AppendText((iSetIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 1]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[iSetIndex, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 2]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[iSetIndex, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 3]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[iSetIndex, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 4]).AddParagraph().AppendText(sprTDS16_Sheet1.Cells[iSetIndex, 3].Text).ApplyCharacterFormat(characterformat);
            }

            // This loop copies sixteen source columns, 0 to 15, into table columns 1 to 16, and
            // the target table needs at least 17 cells per row.
            int loopTo4 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int iSetIndex = 0, loopTo5 = loopTo4; iSetIndex <= loopTo5; iSetIndex++)
            {
                // Data starts at row 5, after five header rows; the same offset is used in the two
                // loops that follow.
                short iMRowIndex = (short)(4 + 1 + iSetIndex);
                // The remaining three tables come from the second section, and their indices 0, 2
                // and 4 again rely on the template's table order.
                IWTable tblResult = document.Sections[1].Tables[0];
                if (iSetIndex < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                {
                    tblResult.AddRow(true, true);
                }

                ((WTextBody)tblResult[iMRowIndex, 0]).AddParagraph().AppendText((iSetIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[iSetIndex, 15].Text).ApplyCharacterFormat(characterformat);
            }

            // Same shape and column count as the previous loop: sixteen sheet columns shifted
            // right by one behind the running number.
            int loopTo6 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (int iSetIndex = 0, loopTo7 = loopTo6; iSetIndex <= loopTo7; iSetIndex++)
            {
                // Also starts at row 5, so a change to this table's header rows means changing
                // this offset too.
                short iMRowIndex = (short)(4 + 1 + iSetIndex);
                // Third table of the second section by index.
                IWTable tblResult = document.Sections[1].Tables[2];
                if (iSetIndex < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                {
                    tblResult.AddRow(true, true);
                }

                ((WTextBody)tblResult[iMRowIndex, 0]).AddParagraph().AppendText((iSetIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[iSetIndex, 15].Text).ApplyCharacterFormat(characterformat);
            }

            // Copies eleven sheet columns, 0 to 10, into table columns 1 to 11, so the target
            // table needs at least 12 cells per row.
            int loopTo8 = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (int iSetIndex = 0, loopTo9 = loopTo8; iSetIndex <= loopTo9; iSetIndex++)
            {
                // Starts at row 5 like the other second-section tables.
                short iMRowIndex = (short)(4 + 1 + iSetIndex);
                // Fifth table of the second section by index; if the template has fewer tables,
                // this lookup fails after the other four tables have already been filled.
                IWTable tblResult = document.Sections[1].Tables[4];
                if (iSetIndex < sprTCS_Sheet1.NonEmptyRowCount - 1)
                {
                    tblResult.AddRow(true, true);
                }

                ((WTextBody)tblResult[iMRowIndex, 0]).AddParagraph().AppendText((iSetIndex + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)tblResult[iMRowIndex, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[iSetIndex, 10].Text).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
