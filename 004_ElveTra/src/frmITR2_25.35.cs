/*
 * Fills a Syncfusion DocIO Word document from form data. It copies the filled rows of five
 * spreadsheet sheets into fixed-index tables of the first section and writes text-box values at
 * named bookmarks. Each schedule follows the same pattern: a loop that writes one table row per
 * sheet row, then four bookmark inserts for that schedule's totals. The four "GA" to "GD" blocks
 * share a seven-column layout, and a set of overall totals follows them. The last "GGA" block uses
 * an eight-column layout with its own bookmarks.
 */
using Syncfusion.DocIO.DLS;
namespace ElveTra
{
    public partial class frmITR2_25
    {
        /// <summary>
        /// All three arguments are passed by ref but never reassigned here; the method only calls
        /// through them, so the caller's objects are changed in place.
        /// </summary>
        private void Word80G_GGA(
                    ref BookmarksNavigator bookmarkNavigator,
                    ref WCharacterFormat characterformat,
                    ref WordDocument document)
        {
            // Both counters are short, so every cast and increment below is checked and throws
            // OverflowException instead of wrapping if a sheet ever reports more rows than a short
            // can index.
            short row;
            short k;
            // k is the last sheet row to copy. With 3 filled rows, k = 2 and the loop runs for
            // rows 0, 1 and 2. An empty sheet gives k = -1, so the loop is skipped and the table
            // keeps its template rows unchanged.
            k = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= k)
            {
                // Sheet rows map to table rows offset by three, so table rows 0 to 2 are never
                // written. Sheet row 0 lands in table row 3 and sheet row 2 in table row 5.
                short newRow = checked((short)(row + 3));
                // The table is looked up by its position among all tables in section 0, so adding
                // or removing any earlier table in the template shifts which table this writes to.
                IWTable table = document.Sections[0].Tables[52];
                // A row is appended for every sheet row except the last, so the template must
                // already contain row 3. With 3 sheet rows, two AddRow calls plus the existing row
                // 3 give rows 3, 4 and 5. Both flags are set so each new row has cells the index
                // lookups below can reach.
                if (row < spr80GA_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                ((WTextBody)table[newRow, 0]).AddParagraph().AppendText((row + 1).ToString())
                    .ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 1]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 0].Text + "  " +
                        spr80GA_Sheet1.Cells[row, 1].Text + "  " +
                        spr80GA_Sheet1.Cells[row, 2].Text + "  " +
                        spr80GA_Sheet1.Cells[row, 3].Text + "  " +
                        spr80GA_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 2]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 3]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 4]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 5]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 6]).AddParagraph()
                    .AppendText(spr80GA_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
                // The increment happens at the end, after all seven cells of the current table row
                // are written, so newRow and the sheet row stay in step.
                checked { ++row; }
            }
            // After the table, the schedule's totals come from text boxes, not the sheet. Each
            // pair of calls moves to a named bookmark and inserts the box text there, so the
            // template must define every name used. InsertText returns the inserted text, which is
            // how the shared character format is applied to it.
            bookmarkNavigator.MoveToBookmark("Sch80GACash");
            bookmarkNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAOth");
            bookmarkNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GADonTot");
            bookmarkNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterformat);
            // The second schedule repeats the same steps, reading spr80GB_Sheet1 into table 54.
            // Serial numbers restart at 1, and the same three-row offset applies.
            k = checked((short)(spr80GB_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= k)
            {
                // The +3 offset, the append-all-but-last rule and the column mapping are the same
                // as the first loop. Column 1 joins sheet columns 0 to 4 with two spaces, and
                // columns 2 to 6 take sheet columns 5 to 9 one to one.
                short newRow = checked((short)(row + 3));
                IWTable table = document.Sections[0].Tables[54];
                if (row < spr80GB_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                ((WTextBody)table[newRow, 0]).AddParagraph().AppendText((row + 1).ToString())
                    .ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 1]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 0].Text + "  " +
                        spr80GB_Sheet1.Cells[row, 1].Text + "  " +
                        spr80GB_Sheet1.Cells[row, 2].Text + "  " +
                        spr80GB_Sheet1.Cells[row, 3].Text + "  " +
                        spr80GB_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 2]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 3]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 4]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 5]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 6]).AddParagraph()
                    .AppendText(spr80GB_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
                checked { ++row; }
            }
            // These bookmarks receive the second schedule's four totals in the same order as the
            // first: cash, other, donation total, eligible total.
            bookmarkNavigator.MoveToBookmark("Sch80GBCash");
            bookmarkNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBOth");
            bookmarkNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterformat);
            // The third schedule fills table 56 from spr80GC_Sheet1, using the same row offset and
            // the same seven-column mapping.
            k = checked((short)(spr80GC_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= k)
            {
                short newRow = checked((short)(row + 3));
                IWTable table = document.Sections[0].Tables[56];
                if (row < spr80GC_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                ((WTextBody)table[newRow, 0]).AddParagraph().AppendText((row + 1).ToString())
                    .ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 1]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 0].Text + "  " +
                        spr80GC_Sheet1.Cells[row, 1].Text + "  " +
                        spr80GC_Sheet1.Cells[row, 2].Text + "  " +
                        spr80GC_Sheet1.Cells[row, 3].Text + "  " +
                        spr80GC_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 2]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 3]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 4]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 5]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 6]).AddParagraph()
                    .AppendText(spr80GC_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
                checked { ++row; }
            }
            // These are the third schedule's four total bookmarks, filled from the matching text
            // boxes.
            bookmarkNavigator.MoveToBookmark("Sch80GCCash");
            bookmarkNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCOth");
            bookmarkNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterformat);
            // The fourth schedule fills table 58 from spr80GD_Sheet1, using the same layout as the
            // three before it.
            k = checked((short)(spr80GD_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= k)
            {
                short newRow = checked((short)(row + 3));
                IWTable table = document.Sections[0].Tables[58];
                if (row < spr80GD_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                ((WTextBody)table[newRow, 0]).AddParagraph().AppendText((row + 1).ToString())
                    .ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 1]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 0].Text + "  " +
                        spr80GD_Sheet1.Cells[row, 1].Text + "  " +
                        spr80GD_Sheet1.Cells[row, 2].Text + "  " +
                        spr80GD_Sheet1.Cells[row, 3].Text + "  " +
                        spr80GD_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 2]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 3]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 4]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 5]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 6]).AddParagraph()
                    .AppendText(spr80GD_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);
                checked { ++row; }
            }
            // The fourth schedule's totals are written in the same cash, other, total, eligible
            // order. Each InsertText goes at the position the MoveToBookmark just before it set.
            bookmarkNavigator.MoveToBookmark("Sch80GDCash");
            bookmarkNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDOth");
            bookmarkNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterformat);
            // The overall totals come next, after all four schedules are written. They are taken
            // from their own text boxes rather than summed here, so they show whatever those boxes
            // hold.
            bookmarkNavigator.MoveToBookmark("Sch80GCash");
            bookmarkNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GOth");
            bookmarkNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GTotDontn");
            bookmarkNavigator.InsertText(txtTotalDonations.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GelgTot");
            bookmarkNavigator.InsertText(txtTotalElgDonation.Text).ApplyCharacterFormat(characterformat);
            // The last block fills table 61 from spr80GGA_Sheet1. It uses the same three-row
            // offset and append rule but a different column mapping.
            k = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1));
            row = 0;
            while (row <= k)
            {
                // The offset is the same as before: sheet row 0 goes to table row 3.
                short newRow = checked((short)(row + 3));
                // This table must have at least eight columns, because the loop writes cells 0
                // through 7 in each row.
                IWTable table = document.Sections[0].Tables[61];
                // Rows are appended for every sheet row but the last, as in the earlier loops, so
                // table row 3 must exist in the template.
                if (row < spr80GGA_Sheet1.NonEmptyRowCount - 1)
                    table.AddRow(true, true);

                ((WTextBody)table[newRow, 0]).AddParagraph().AppendText((row + 1).ToString())
                    .ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 1]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 2]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 1].Text + "  " +
                        spr80GGA_Sheet1.Cells[row, 2].Text + "  " +
                        spr80GGA_Sheet1.Cells[row, 3].Text + "  " +
                        spr80GGA_Sheet1.Cells[row, 4].Text + "  " +
                        spr80GGA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 3]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 4]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 5]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 6]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterformat);

                ((WTextBody)table[newRow, 7]).AddParagraph()
                    .AppendText(spr80GGA_Sheet1.Cells[row, 10].Text).ApplyCharacterFormat(characterformat);
                // In this layout, column 1 holds sheet column 0 alone and column 2 joins sheet
                // columns 1 to 5 with two spaces. Columns 3 to 7 take sheet columns 6 to 10, so
                // each sheet row needs eleven columns.
                checked { ++row; }
            }
            // The final four bookmarks take the last schedule's cash, other-mode, total and
            // eligible amounts. These are the method's last writes, and nothing is saved here; the
            // caller still holds the filled document.
            bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarkNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarkNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarkNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarkNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
