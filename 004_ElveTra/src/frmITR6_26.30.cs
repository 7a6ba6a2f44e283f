/*
 * Fills a Syncfusion DocIO Word document from this form's FarPoint grids and text boxes, and lets
 * four grids grow as the user moves forward past their last cell. Four grids are copied row by row
 * into fixed, zero-based tables of the document's second section. Named bookmarks then receive
 * single values, two more grids fill their tables only when they hold rows, and the Yes/No box and
 * verification fields come last. The caller supplies the document, a navigator bound to it and one
 * character format, and that same format object is applied to nearly every piece of inserted text.
 * The four Advance handlers each touch only their own sheet's RowCount.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using System.IO.Ports;
using System.Net.Security;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Reads each source grid's NonEmptyRowCount to decide how many template rows to fill,
        /// growing each Word table with AddRow so one template data row becomes one row per grid
        /// row. Table positions (54, 55, 57, 59, 51, 52) and bookmark names are hard-wired, so a
        /// template whose table order or bookmarks differ puts data in the wrong places. The three
        /// ref parameters are only read and called through, never reassigned.
        /// </summary>
        private void PopulateWordBankSchedule_TDS_TI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Reused for each table in turn; it always refers to whichever table the current block
            // is filling.
            IWTable iWTable;
            // Target row inside the Word table, worked out from the grid row index plus the number
            // of header rows in that table.
            int rowIndex;
            // Last grid row index to copy. With zero non-empty rows this is -1, so the loop body
            // never runs and table 54 keeps its single blank template row.
            int num = checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                // Data rows of table 54 start at row index 4, so grid row 0 lands in table row 4,
                // row 1 in row 5, and so on.
                rowIndex = checked(i + 4);
                // Sections[1] is the second section, because the collection is zero-based; the
                // same table is fetched again on every pass.
                iWTable = document.Sections[1].Tables[54];
                // A row is appended for every grid row except the last, because the template
                // already holds one empty data row. With 3 grid rows, i = 0 and 1 append two rows,
                // giving data rows 4, 5 and 6, and i = 2 appends nothing. AddRow adds at the end
                // of the table, so this only lines up if the template data row is the table's last
                // row.
                if (i < checked(sprAdvanceTax_Sheet1.NonEmptyRowCount - 1))
                {
                    // The two true arguments ask DocIO to copy the previous row's formatting and
                    // create its cells, so the cell indexes below exist on the new row.
                    iWTable.AddRow(true, true);
                }
                ((WTextBody)iWTable[rowIndex, 0]).AddParagraph().AppendText(Conversions.ToString(checked(i + 1))).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }
            // Copies the TDS16A grid into table 55. Column 0 holds a 1-based serial number and
            // grid columns 0 to 15 shift one place right into table columns 1 to 16, so 17 cells
            // are written per row.
            int num3 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num3; i = checked(i + 1))
            {
                // This table has one more header row than table 54, so its data starts at row
                // index 5.
                rowIndex = checked(i + 5);
                // Table 55 is next after the advance-tax table.
                iWTable = document.Sections[1].Tables[55];
                // Same rule as above: one fewer AddRow than grid rows, because the template
                // supplies the first data row.
                if (i < checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1))
                {
                    // Copies formatting and creates cells for the appended row.
                    iWTable.AddRow(true, true);
                }
                ((WTextBody)iWTable[rowIndex, 0]).AddParagraph().AppendText(Conversions.ToString(checked(i + 1))).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
            }
            // Copies the TDS26QB grid into table 57, with serial number plus grid columns 0 to 17,
            // so 19 cells per row. Table 56 is skipped and left as the template has it.
            int num7 = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num7; i = checked(i + 1))
            {
                // Data again starts at row index 5 of the target table.
                rowIndex = checked(i + 5);
                // Index 57, not 56; moving this index moves the whole block into a different
                // table.
                iWTable = document.Sections[1].Tables[57];
                // With one grid row the test is 0 < 0, so no row is appended and only the template
                // row is filled.
                if (i < checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1))
                {
                    // Appended rows take the formatting of the previous row.
                    iWTable.AddRow(true, true);
                }
                ((WTextBody)iWTable[rowIndex, 0]).AddParagraph().AppendText(Conversions.ToString(checked(i + 1))).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 17]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 18]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
            }
            // Copies the TCS grid into table 59, with serial number plus grid columns 0 to 6
            // across 8 table columns.
            int num11 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num11; i = checked(i + 1))
            {
                // Data starts at row index 5, as in tables 55 and 57.
                rowIndex = checked(i + 5);
                // Table 58 is skipped and left untouched.
                iWTable = document.Sections[1].Tables[59];
                // Row count is read from the grid each pass; it is not changed by this method.
                if (i < checked(sprTCS_Sheet1.NonEmptyRowCount - 1))
                {
                    // Copies formatting and creates cells for the appended row.
                    iWTable.AddRow(true, true);
                }
                ((WTextBody)iWTable[rowIndex, 0]).AddParagraph().AppendText(Conversions.ToString(checked(i + 1))).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)iWTable[rowIndex, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }
            // From here each MoveToBookmark is paired with an InsertText, which writes at the
            // position the move just set. A move and its insert must stay together, since an
            // insert without its move lands at the previous bookmark.
            bookmarkNavigator.MoveToBookmark("SchBTI1");
            // InsertText returns the inserted text range, which is why the shared character format
            // can be chained onto it.
            bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2i");
            // Values are copied as the text boxes show them, with no number formatting or
            // validation here.
            bookmarkNavigator.InsertText(txtPGFromBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2ia");
            // Text box text is inserted unchanged, so an empty box leaves the bookmark with an
            // empty run.
            bookmarkNavigator.InsertText(txtRawdiambusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2ii");
            bookmarkNavigator.InsertText(txtPFFromSpeculativeBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2iii");
            bookmarkNavigator.InsertText(txtPFFromSpecifiedBusiness.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2v");
            bookmarkNavigator.InsertText(txt115BBG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI2vi");
            bookmarkNavigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aib");
            bookmarkNavigator.InsertText(txtSTCG20Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aii");
            bookmarkNavigator.InsertText(txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aiii");
            bookmarkNavigator.InsertText(txtSTGCAppRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3aiv");
            bookmarkNavigator.InsertText(txtSTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3av");
            // Inserted as displayed; nothing here adds the short-term parts together.
            bookmarkNavigator.InsertText(txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3biib");
            bookmarkNavigator.InsertText(txtLTCG125Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3biii");
            bookmarkNavigator.InsertText(txtLTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3biv");
            bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI3c");
            // Each SchBTI bookmark takes the text of one text box.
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
            // Copied from its text box like the rest, not computed from the values above.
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
            // The same text box also fills the SchBTI12 bookmark further down, so both places show
            // the same value.
            bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI11b");
            bookmarkNavigator.InsertText(txtDeductVIAII.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI11c");
            bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTI12");
            // Reuses the text box already written at SchBTI11a.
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
            // SchBTI18 is the last bookmark of the SchBTI group; the SchBTTI group follows.
            bookmarkNavigator.InsertText(txtDeemedncome115JB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI1a");
            // Start of the SchBTTI bookmarks, filled in the same move-then-insert pattern.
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
            // Copied from the form as shown; no tax is computed in this method.
            bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2di");
            bookmarkNavigator.InsertText(txtSur25.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2diii");
            bookmarkNavigator.InsertText(txtTotalSur.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2e");
            bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI2f");
            bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI3");
            // Insert order follows the document layout, but each pair is independent of the
            // others.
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
            bookmarkNavigator.MoveToBookmark("SchBTTI8d1");
            bookmarkNavigator.InsertText(txtInt234I.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI8e");
            // Written as displayed; nothing here sums the separate interest boxes.
            bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI9");
            bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10a");
            bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10b");
            bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10c");
            bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10d");
            bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI10e");
            // Copied as shown, not recomputed from the paid amounts above.
            bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI11");
            bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchBTTI12");
            // Last of the SchBTTI amount bookmarks before the bank tables.
            bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);
            // Unlike the first four blocks, this one skips table 51 when the grid is empty. The
            // loop would not run at zero anyway, so the guard only avoids fetching the table.
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                // Table 51 is filled after the bookmarks, but it is addressed by index, so the
                // order of blocks does not change which table is written.
                iWTable = document.Sections[1].Tables[51];
                // Highest grid row index to copy.
                int num14 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (int i = 0; i <= num14; i = checked(i + 1))
                {
                    // Data starts at row index 2 here, because this table has fewer header rows
                    // than the schedule tables above.
                    rowIndex = checked(i + 2);
                    // One AddRow per grid row beyond the first, as in the earlier tables.
                    if (i < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
                    {
                        // Copies formatting and creates cells for the appended row.
                        iWTable.AddRow(true, true);
                    }
                    ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val((object)checked(i + 1)))).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 6]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                }
            }
            // Same layout as the block above, for the foreign-bank grid and table 52.
            if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
            {
                // Table 52 follows table 51 in the template.
                iWTable = document.Sections[1].Tables[52];
                // Highest grid row index to copy.
                int num15 = checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
                for (int i = 0; i <= num15; i = checked(i + 1))
                {
                    // Data again starts at row index 2.
                    rowIndex = checked(i + 2);
                    // Appends a row only while later grid rows remain.
                    if (i < checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1))
                    {
                        // Copies formatting and creates cells for the appended row.
                        iWTable.AddRow(true, true);
                    }
                    ((WTextBody)iWTable[rowIndex, 2]).AddParagraph().AppendText(Conversions.ToString(Conversion.Val((object)checked(i + 1))));
                    ((WTextBody)iWTable[rowIndex, 3]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 4]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 5]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)iWTable[rowIndex, 6]).AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                }
            }
            // Binary, case-sensitive comparison: only exactly "Yes" or "No" places a tick. Any
            // other text, including "yes" or an empty box, writes neither bookmark.
            if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", TextCompare: false) == 0)
            {
                // Only one of the two bookmarks gets a tick; the other stays as the template has
                // it.
                bookmarkNavigator.MoveToBookmark("SchBTTI14y");
                // The tick mark is inserted as a literal character with the shared format.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(cboYNOutsideIndia.Text, "No", TextCompare: false) == 0)
            {
                // The No bookmark is reached only when the text is exactly "No".
                bookmarkNavigator.MoveToBookmark("SchBTTI14n");
                // Same tick character as for Yes.
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            // The verification block writes the declarant's details at the Verify bookmarks.
            bookmarkNavigator.MoveToBookmark("Verifyname");
            // Full name as typed, unchanged.
            bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifyparent");
            bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifycapacity");
            // The combo box's displayed text is inserted, not its selected index.
            bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerifyPAN");
            // This PAN comes from its own verification text box, not from any other field on the
            // form.
            bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerifyPlace");
            bookmarkNavigator.InsertText(txtVeriPlace.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Verifydate");
            // The masked box's Text is inserted as it stands.
            bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
        }
        /// <summary>
        /// Grows the ownership grid by one row each time the event reports a forward move past the
        /// edge, so the user can keep entering rows. A backward move (AdvanceNext false) changes
        /// nothing, and rows are never removed here.
        /// </summary>
        private void sprOwnership_Advance(object sender, AdvanceEventArgs e)
        {
            // Only forward movement adds a row.
            if (e.AdvanceNext)
            {
                // Checked arithmetic makes an overflow of RowCount throw instead of wrapping
                // negative.
                sprOwnership_Sheet1.RowCount = checked(sprOwnership_Sheet1.RowCount + 1);
            }
        }
        /// <summary>
        /// Same growth rule for the audit-section grid.
        /// </summary>
        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            // A backward advance leaves the sheet unchanged.
            if (e.AdvanceNext)
            {
                // The local only shortens the next line; it refers to the same sheet object, so
                // setting RowCount through it changes the grid.
                SheetView sheet1 = sprAuditSec_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }
        /// <summary>
        /// Same growth rule for the holding-status grid.
        /// </summary>
        private void sprHoldingStatus_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance adds a row.
            if (e.AdvanceNext)
            {
                // Alias for the form's sheet, not a copy.
                SheetView sheet1 = sprHoldingStatus_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }
        /// <summary>
        /// Same growth rule for the business grid.
        /// </summary>
        private void sprBusiness_Advance(object sender, AdvanceEventArgs e)
        {
            // Backward moves leave the row count as it is.
            if (e.AdvanceNext)
            {
                // Alias for the form's sheet, so the row count change shows in the grid.
                SheetView sheet1 = sprBusiness_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }
    }
}
