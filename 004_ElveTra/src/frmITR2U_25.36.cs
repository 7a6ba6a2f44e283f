/*
 * Writes values from the form into a Word template: named bookmarks receive text box contents, and
 * three tables in the document's first section grow to hold the rows of three spreadsheet sheets.
 * WordVIA moves the caller's bookmark navigator to each bookmark in turn and inserts text there,
 * then fills the tables by fixed index, then fills two last bookmarks. The caller supplies the
 * navigator, character format and document, and the same character format is applied to every
 * piece of inserted text.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using TextBox = System.Windows.Forms.TextBox;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {

        /// <summary>
        /// Every bookmark name used here must exist in the template exactly as spelled. InsertText
        /// is called for every bookmark even when the text box is empty, so an empty box gives an
        /// empty insertion rather than a skipped one. The text is inserted as typed, so any number
        /// formatting has to be in the text box already.
        /// </summary>
        private void WordVIA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            bookmarkNavigator.MoveToBookmark("SchVIAa");
            bookmarkNavigator.InsertText(txt80CAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAb");
            bookmarkNavigator.InsertText(txt80CCCAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAc1");
            bookmarkNavigator.InsertText(txt80CCD1EmployeeAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAd");
            bookmarkNavigator.InsertText(txt80CCD1BAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAe");
            bookmarkNavigator.InsertText(txt80CCD2EmployerAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAg");
            bookmarkNavigator.InsertText(txt80DAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAh");
            bookmarkNavigator.InsertText(txt80DDAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAi");
            bookmarkNavigator.InsertText(txt80DDBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAj");
            bookmarkNavigator.InsertText(txt80EAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAk");
            bookmarkNavigator.InsertText(txt80EEAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAl");
            bookmarkNavigator.InsertText(txt80GAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAm");
            bookmarkNavigator.InsertText(txt80GGAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAn");
            bookmarkNavigator.InsertText(txt80GGAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAo");
            bookmarkNavigator.InsertText(txt80GGCAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAp");
            bookmarkNavigator.InsertText(txt80QQBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAq");
            bookmarkNavigator.InsertText(txt80RRBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAr");
            bookmarkNavigator.InsertText(txt80TTAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAs");
            bookmarkNavigator.InsertText(txt80TTBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAt");
            bookmarkNavigator.InsertText(txt80UAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAu");
            bookmarkNavigator.InsertText(txtTotalDeductionAllowable.Text).ApplyCharacterFormat(characterformat);
            // These bookmark names break from the SchVIA sequence but follow the same
            // move-then-insert pattern; renaming a bookmark in the template means changing its
            // string here.
            bookmarkNavigator.MoveToBookmark("Sch80EEA");
            bookmarkNavigator.InsertText(txt80EEAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80EEB");
            bookmarkNavigator.InsertText(txt80EEBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI1");
            bookmarkNavigator.InsertText(txtInterestExmptIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI31");
            bookmarkNavigator.InsertText(txtNetAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI32");
            bookmarkNavigator.InsertText(txtExpenditureIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI33");
            bookmarkNavigator.InsertText(txtUnabsorbedAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI34");
            bookmarkNavigator.InsertText(txtGrossAgri.Text).ApplyCharacterFormat(characterformat);
            short row;
            // Last sheet row index to copy. A sheet with no non-empty rows gives -1, so the loop
            // never runs and the template table is left as it was. The checked cast throws
            // OverflowException if the count is outside the short range.
            short num = checked((short)(sprEIagri_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= num)
            {
                // Sheet row r is written to table row r + 1, so table row 0 is never written.
                // Column 0 gets the 1-based serial number, column 1 gets sheet columns 0 and 1
                // joined by a space, and columns 2 to 4 copy sheet columns 2 to 4.
                short num4 = checked((short)(row + 1));
                // The index counts tables across the whole first section in document order, so it
                // depends on how many tables come before this one in the template. Adding or
                // removing an earlier table shifts this index and the indexes used below.
                IWTable table = document.Sections[0].Tables[69];
                // A row is added for every sheet row except the last, because the code relies on
                // the template already having a row at index 1. Example: with 3 non-empty sheet
                // rows, sheet rows 0 and 1 each add a row, row 2 adds none, and table rows 1, 2
                // and 3 are filled.
                if (row < checked(sprEIagri_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[num4, 0]).AddParagraph().AppendText((checked(row + 1)).ToString())
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table[num4, 1])
                    .AddParagraph().AppendText(sprEIagri_Sheet1.Cells[row, 0].Text + " " + sprEIagri_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table[num4, 2]).AddParagraph().AppendText(sprEIagri_Sheet1.Cells[row, 2].Text)
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table[num4, 3]).AddParagraph().AppendText(sprEIagri_Sheet1.Cells[row, 3].Text)
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table[num4, 4]).AddParagraph().AppendText(sprEIagri_Sheet1.Cells[row, 4].Text)
                    .ApplyCharacterFormat(characterformat);
                // The conversion back to short is checked, so a row number past the short range
                // throws instead of wrapping to a negative value.
                row = checked((short)unchecked(row + 1));
            }

            // Same fill pattern for a second sheet: the serial number goes in table column 0, and
            // sheet columns 0 to 2 are copied one-to-one into table columns 1 to 3.
            short row2;
            short num5 = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
            row2 = 0;
            while (row2 <= num5)
            {
                short num8 = checked((short)(row2 + 1));
                // The same ordering rule applies to this index as to 69. Rows added to the earlier
                // table do not change it, because they add rows, not tables.
                IWTable table2 = document.Sections[0].Tables[71];
                // As before, only sheet rows after the first add a table row; the first sheet row
                // fills the row already in the template.
                if (row2 < checked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    table2.AddRow(true, true);
                }

                ((WTextBody)table2[num8, 0]).AddParagraph().AppendText((checked(row2 + 1)).ToString())
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table2[num8, 1]).AddParagraph()
                    .AppendText(sprOtherExemptDetails_Sheet1.Cells[row2, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table2[num8, 2]).AddParagraph()
                    .AppendText(sprOtherExemptDetails_Sheet1.Cells[row2, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table2[num8, 3]).AddParagraph()
                    .AppendText(sprOtherExemptDetails_Sheet1.Cells[row2, 2].Text).ApplyCharacterFormat(characterformat);
                row2 = checked((short)unchecked(row2 + 1));
            }

            // Same fill pattern for a third sheet into a seven-column table. Sheet columns 0 and 1
            // go to table columns 1 and 2, sheet columns 2 and 3 are joined by a space into table
            // column 3, and sheet columns 4 to 6 go to table columns 4 to 6.
            short row3;
            short num9 = checked((short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1));
            row3 = 0;
            while (row3 <= num9)
            {
                // The offset by one again leaves table row 0 untouched and puts sheet row 0 in
                // table row 1.
                short num12 = checked((short)(row3 + 1));
                IWTable table3 = document.Sections[0].Tables[73];
                if (row3 < checked(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1))
                {
                    table3.AddRow(true, true);
                }

                ((WTextBody)table3[num12, 0]).AddParagraph().AppendText((checked(row3 + 1)).ToString())
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 1]).AddParagraph()
                    .AppendText(sprEmtDTAA_Sheet1.Cells[row3, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 2]).AddParagraph()
                    .AppendText(sprEmtDTAA_Sheet1.Cells[row3, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 3]).AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[row3, 2].Text + " " +
                        sprEmtDTAA_Sheet1.Cells[row3, 3].Text)
                    .ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 4]).AddParagraph()
                    .AppendText(sprEmtDTAA_Sheet1.Cells[row3, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 5]).AddParagraph()
                    .AppendText(sprEmtDTAA_Sheet1.Cells[row3, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)table3[num12, 6]).AddParagraph()
                    .AppendText(sprEmtDTAA_Sheet1.Cells[row3, 6].Text).ApplyCharacterFormat(characterformat);
                // The checked conversion again makes an out-of-range row number throw rather than
                // wrap.
                row3 = checked((short)unchecked(row3 + 1));
            }

            // The last two bookmarks use the same move-then-insert pattern as the list at the
            // start and take the same character format.
            bookmarkNavigator.MoveToBookmark("EI6");
            bookmarkNavigator.InsertText(txtExemptPass.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI7");
            bookmarkNavigator.InsertText(txtISchEITotal.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
