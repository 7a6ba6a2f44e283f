/*
 * Fills a Word return template from the form's grids and fields, and lets several grids grow as
 * the user enters data. PopulateWordBankSchedule_TDS_TI copies each non-empty row of six
 * spreadsheet grids into fixed tables in the document's second section, adding one table row per
 * extra grid row. It then writes text-box and combo-box values at named bookmarks, all styled with
 * the character format passed in. The document, navigator and format must already refer to the
 * loaded template, because table positions and bookmark names are fixed in code. The six Advance
 * handlers each add one empty row to their own grid when that grid raises a forward Advance event.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Writes grid rows into template tables first, then fills bookmarks. The three ref
        /// parameters are never reassigned here; only the objects they refer to are changed. Table
        /// rows and bookmarks are written in place, so calling this twice on the same document
        /// appends text to cells and bookmarks a second time.
        /// </summary>
        private void PopulateWordBankSchedule_TDS_TI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // T is reused for every table this method fills. Each block sets it to its own table
            // before writing any cell.
            IWTable T;
            // NonEmptyRowCount counts the grid's non-empty rows. With zero rows, loopTo is -1, the
            // loop body never runs, and the template's blank data row stays empty. checked makes
            // any overflow throw instead of wrapping.
            int loopTo = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
            {
                // Despite its name, col is used as the table row index (T[row, cell]). The offset
                // 4 skips the template's header rows, so grid row 0 lands in table row 4.
                int col = checked(i + 4);
                // The same table is fetched again on every pass. The result does not depend on i,
                // so moving this line out of the loop would not change the output.
                T = document.Sections[1].Tables[54];
                // A row is appended on every pass but the last, because the template already holds
                // one data row. AddRow(true, true) copies the last row's format and creates its
                // cells. For example, with 3 grid rows the loop adds rows at i = 0 and i = 1. The
                // table grows from rows 0–4 to rows 0–6, and rows 4, 5 and 6 are written. This
                // only lines up if the template's last row is the one at the offset.
                if (i < checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1))
                {
                    T.AddRow(true, true);
                }

                // Cell 0 gets a one-based serial number. For example, grid row 0 prints "1".
                T[col, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                // Cells 1 to 5 take grid columns 0 to 4, one column to the right of the grid's
                // position. Each cell gets a new paragraph whose appended text carries the shared
                // format.
                T[col, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                T[col, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                T[col, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                T[col, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                T[col, 5].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            // Same row-copy pattern for the TDS16A grid: offset 4, a serial in cell 0, and grid
            // columns 0 to 15 in cells 1 to 16.
            int loopTo1 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo1; i = checked(i + 1))
            {
                // The offset 4 matches the first table, so a 2-row grid fills table rows 4 and 5
                // after one AddRow.
                int col = checked(i + 4);
                T = document.Sections[1].Tables[55];
                if (i < checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1))
                {
                    T.AddRow(true, true);
                }

                // Serial numbering restarts at 1 for each table because it is taken from this
                // loop's own i.
                T[col, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                T[col, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                T[col, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                T[col, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                T[col, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                T[col, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                T[col, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                T[col, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                T[col, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                T[col, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                T[col, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                T[col, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                T[col, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                T[col, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                T[col, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                T[col, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                T[col, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
            }

            // The TDS26QB grid goes into its own table, copying grid columns 0 to 16 into cells 1
            // to 17.
            int loopTo2 = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo2; i = checked(i + 1))
            {
                // This table's data starts at row 5, not 4, so its template has one more header
                // row. For example, 2 grid rows fill rows 5 and 6.
                int col = checked(i + 5);
                T = document.Sections[1].Tables[57];
                // As above, the template's single data row is reused for the last grid row, and
                // one row is added for each earlier one.
                if (i < checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1))
                {
                    T.AddRow(true, true);
                }

                T[col, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                T[col, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                T[col, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                T[col, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                T[col, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                T[col, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                T[col, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                T[col, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                T[col, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                T[col, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                T[col, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                T[col, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                T[col, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                T[col, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                T[col, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                T[col, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                T[col, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                T[col, 17].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
            }

            // The TCS grid uses offset 4 and copies grid columns 0 to 6 into cells 1 to 7.
            int loopTo3 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo3; i = checked(i + 1))
            {
                int col = checked(i + 4);
                // Like the blocks above, this table is looked up by fixed position, so inserting
                // or removing a table before it in the template shifts every later index.
                T = document.Sections[1].Tables[59];
                if (i < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
                {
                    T.AddRow(true, true);
                }

                T[col, 0].AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                T[col, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                T[col, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                T[col, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                T[col, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                T[col, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                T[col, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                T[col, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            // Each MoveToBookmark places the cursor at a named bookmark, and the following
            // InsertText writes the control's current text there. The formatting is applied to the
            // returned text range. Text is copied as shown, with no parsing or number formatting.
            bookmarkNavigator.MoveToBookmark("SchBTI1");
            // An empty text box inserts an empty string, so the bookmark stays visually blank
            // rather than failing.
            bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2i");
            bookmarkNavigator.InsertText(txtPGFromBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2ii");
            bookmarkNavigator.InsertText(txtPFFromSpeculativeBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2iii");
            bookmarkNavigator.InsertText(txtPFFromSpecifiedBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2v");
            bookmarkNavigator.InsertText(txt115BBG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2vi");
            bookmarkNavigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3ai");
            bookmarkNavigator.InsertText(txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aii");
            bookmarkNavigator.InsertText(txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aiii");
            bookmarkNavigator.InsertText(txtSTGCAppRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aiv");
            bookmarkNavigator.InsertText(txtSTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3av");
            bookmarkNavigator.InsertText(txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3bi");
            bookmarkNavigator.InsertText(txtLTCG15Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3bii");
            bookmarkNavigator.InsertText(txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3biii");
            bookmarkNavigator.InsertText(txtLTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3biv");
            bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3c");
            bookmarkNavigator.InsertText(txtCGIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI4a");
            bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI4b");
            bookmarkNavigator.InsertText(txtIncSplRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI4c");
            bookmarkNavigator.InsertText(txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI4d");
            bookmarkNavigator.InsertText(txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI5");
            bookmarkNavigator.InsertText(txtTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI6");
            bookmarkNavigator.InsertText(txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI7");
            bookmarkNavigator.InsertText(txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI8");
            bookmarkNavigator.InsertText(txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI9");
            bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI10");
            bookmarkNavigator.InsertText(txtSplIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI11a");
            bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI11b");
            bookmarkNavigator.InsertText(txtDeductVIAII.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI11c");
            bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI12");
            // This bookmark takes the same text box as SchBTI11a above, so both places show
            // identical text.
            bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI13");
            bookmarkNavigator.InsertText(txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI14");
            bookmarkNavigator.InsertText(txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI15");
            bookmarkNavigator.InsertText(txtIncChargeableNormalRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI16");
            bookmarkNavigator.InsertText(txtAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI17");
            bookmarkNavigator.InsertText(txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI18");
            bookmarkNavigator.InsertText(txtDeemedncome115JB.Text).ApplyCharacterFormat(characterformat);

            // The SchBTTI bookmarks take the tax-computation fields in the same move-then-insert
            // order. Each insert depends on the preceding move, so the pairs cannot be reordered
            // within themselves.
            bookmarkNavigator.MoveToBookmark("SchBTTI1a");
            bookmarkNavigator.InsertText(txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI1b");
            bookmarkNavigator.InsertText(txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI1c");
            bookmarkNavigator.InsertText(txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI1d");
            bookmarkNavigator.InsertText(txtdeemedTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2a");
            bookmarkNavigator.InsertText(txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2b");
            bookmarkNavigator.InsertText(txtSplRateTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2c");
            bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2di");
            bookmarkNavigator.InsertText(txtSur25.Text).ApplyCharacterFormat(characterformat);
            // Only sub-items di and diii are written in this group, so any other sub-item bookmark
            // in the template keeps its original content.
            bookmarkNavigator.MoveToBookmark("SchBTTI2diii");
            bookmarkNavigator.InsertText(txtTotalSur.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2e");
            bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2f");
            bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI3");
            bookmarkNavigator.InsertText(txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI4");
            bookmarkNavigator.InsertText(txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI5");
            bookmarkNavigator.InsertText(txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI6a");
            bookmarkNavigator.InsertText(txtRelief90.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI6b");
            bookmarkNavigator.InsertText(txtRelief91.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI6c");
            bookmarkNavigator.InsertText(txtTotalRelief.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI7");
            bookmarkNavigator.InsertText(txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8a");
            bookmarkNavigator.InsertText(txtInt234A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8b");
            bookmarkNavigator.InsertText(txtInt234B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8c");
            bookmarkNavigator.InsertText(txtInt234C.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8d");
            bookmarkNavigator.InsertText(txtInt234F.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8e");
            bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI9");
            bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10a");
            // Values are taken from the text boxes as they stand. None of the totals or the
            // payable/refund figures are recomputed here, so they must already be calculated on
            // the form.
            bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10b");
            bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10c");
            bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10d");
            bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10e");
            bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI11");
            bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI12");
            bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);

            // This block runs only when the grid has rows. That matches the unguarded loops above,
            // whose loops also do nothing on zero rows.
            var A0 = sprSchBA_Sheet1.NonEmptyRowCount > 0;
            if (A0)
            {
                // The table is fetched once, outside the loop, since it does not change between
                // passes.
                T = document.Sections[1].Tables[51];
                int loopTo4 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (int i = 0; i <= loopTo4; i = checked(i + 1))
                {
                    // Rows start at table row 2 here. Cells 0 and 1 are left untouched: the serial
                    // goes in cell 2 and grid columns 0 to 3 in cells 3 to 6.
                    int col = checked(i + 2);
                    // For example, with 4 grid rows, three rows are appended and table rows 2 to 5
                    // are written.
                    if (i < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
                    {
                        T.AddRow(true, true);
                    }

                    // Conversion.Val turns the boxed integer into a double, and ToString prints it
                    // without decimals for whole numbers. For example, i = 0 gives "1", the same
                    // as the int serials above.
                    T[col, 2].AddParagraph().AppendText(Conversion.Val((object)checked(i + 1)).ToString()).ApplyCharacterFormat(characterformat);
                    T[col, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    T[col, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    T[col, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    T[col, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                }
            }

            var A1 = sprBankForeign_Sheet1.NonEmptyRowCount > 0;
            if (A1)
            {
                // The foreign bank grid goes into the neighbouring table with the same layout as
                // the block above: rows from 2, serial in cell 2, grid columns 0 to 3 in cells 3
                // to 6.
                T = document.Sections[1].Tables[52];
                int loopTo5 = checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
                for (int i = 0; i <= loopTo5; i = checked(i + 1))
                {
                    int col = checked(i + 2);
                    if (i < checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1))
                    {
                        T.AddRow(true, true);
                    }

                    // Unlike the other cells, no character format is applied to this serial, so it
                    // keeps the paragraph's default style.
                    T[col, 2].AddParagraph().AppendText(Conversion.Val((object)checked(i + 1)).ToString());
                    T[col, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    T[col, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    T[col, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    T[col, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // CompareString with false does a binary, case-sensitive comparison. "Yes" ticks the y
            // bookmark and "No" ticks the n bookmark. Any other text, including "yes" or an empty
            // selection, ticks neither.
            if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchBTTI14y");
                // The check mark is inserted as text at the bookmark, so the box shows whatever
                // font the character format supplies for that glyph.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(cboYNOutsideIndia.Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchBTTI14n");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            // The verification block fills name, parent, capacity, PAN, place and date from their
            // controls. The date comes from the masked box's Text, so it appears with whatever
            // mask characters are shown.
            bookmarkNavigator.MoveToBookmark("Verifyname");
            bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifyparent");
            bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifycapacity");
            bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerifyPAN");
            bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerifyPlace");
            bookmarkNavigator.InsertText(txtVeriPlace.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifydate");
            bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
        }

        /// <summary>
        /// When the user advances forward out of the ownership grid, one row is appended to it. A
        /// backward advance leaves RowCount unchanged. Repeated forward advances each add another
        /// row, so empty rows can build up at the end.
        /// </summary>
        private void sprOwnership_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // checked makes the increment throw OverflowException at int.MaxValue instead of
                // wrapping to a negative count.
                sprOwnership_Sheet1.RowCount = checked(sprOwnership_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same growth rule for the audit section grid: one extra row per forward Advance event,
        /// none for a backward one.
        /// </summary>
        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAuditSec_Sheet1.RowCount = checked(sprAuditSec_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same rule for the holding status grid, so the user can keep entering rows past its
        /// current end.
        /// </summary>
        private void sprHoldingStatus_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprHoldingStatus_Sheet1.RowCount = checked(sprHoldingStatus_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same rule for the business grid. Only RowCount is changed; the new row's cells start
        /// empty.
        /// </summary>
        private void sprBusiness_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBusiness_Sheet1.RowCount = checked(sprBusiness_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same rule for the key persons grid: forward advance adds a row, backward advance does
        /// nothing.
        /// </summary>
        private void sprKeyPersons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprKeyPersons_Sheet1.RowCount = checked(sprKeyPersons_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Same rule for the shareholder grid, the last of the six handlers that share this
        /// pattern.
        /// </summary>
        private void sprShareHolder_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprShareHolder_Sheet1.RowCount = checked(sprShareHolder_Sheet1.RowCount + 1);
            }
        }
    }
}
