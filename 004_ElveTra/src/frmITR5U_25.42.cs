/*
 * Copies rows from spreadsheet-style grids into fixed-position tables of a Syncfusion DocIO Word
 * document, and writes text-box values at named bookmarks. WordSI fills tables in section 0 and
 * the bookmarks between them, and WordIT_TDS fills one table in section 0 and three in section 1.
 * Every table loop works the same way: it computes a target row from the sheet row index plus a
 * header offset, adds table rows so there is one per non-empty sheet row, puts a 1-based serial
 * number in column 0, and copies the sheet's cell texts into the following columns. The same
 * character format is applied to every inserted text run.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Newtonsoft.Json;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        #region CreateDoc
        /// <summary>
        /// Fills the chargeable-income table, the partner-firm table, the tax-payment table and the
        /// FSI table, and writes the totals at five bookmarks, in that order. The loop counter uses
        /// the form's i and j, which are not declared in this method, so those members hold the
        /// last loop values once it returns.
        /// </summary>
        private void WordSI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // NonEmptyRowCount - 1 is the last sheet row index to copy. If the sheet is empty, the
            // bound is -1, the loop body never runs, and the template table keeps its blank row
            // untouched.
            int maxIT3 = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            var loopTo = maxIT3;
            for (i = 0; i <= loopTo; i++)
            {
                // Table rows 0 and 1 come before the data, so sheet row i lands on table row i +
                // 2. j is only copied into r here.
                j = i + 2;
                int r = j;
                // Tables are looked up by their position in section 0 of the template, so adding
                // or removing a table earlier in the template shifts this index to a different
                // table. AddRow changes the rows of this table and not the number of tables, so
                // the later fixed indices still point to the same tables.
                IWTable ITR2SCHEDULEChargebleInc_IT = document.Sections[0].Tables[125];
                // A row is added on every pass except the last, and the loop writes to row i + 2
                // on the first pass. It relies on the table already holding that row. Example with
                // 3 sheet rows: passes 0 and 1 each add a row, pass 2 adds none, and the data goes
                // to table rows 2, 3 and 4. If the last pass also added a row, a blank row would
                // be left at the end.
                if (i < sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)
                {
                    ITR2SCHEDULEChargebleInc_IT.AddRow(true, true);
                }
                IWParagraph paragraph1;
                // Column 0 gets the serial number i + 1, so table column k receives sheet column k
                // - 1. The cell is cast to WTextBody so that a new paragraph can be added to it
                // and the text appended to that paragraph.
                paragraph1 = ((WTextBody)ITR2SCHEDULEChargebleInc_IT[r, 0]).AddParagraph();
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITR2SCHEDULEChargebleInc_IT[r, 1]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITR2SCHEDULEChargebleInc_IT[r, 2]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITR2SCHEDULEChargebleInc_IT[r, 3]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ITR2SCHEDULEChargebleInc_IT[r, 4]).AddParagraph().AppendText(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
            }

            //// Schedule SI
            bookmarkNavigator.MoveToBookmark("SchSIIncomeTot");
            // MoveToBookmark must come before each InsertText, because InsertText writes at the
            // bookmark last moved to. The text-box contents are inserted exactly as typed, with no
            // formatting or check of the number.
            bookmarkNavigator.InsertText(txtSchdSITotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSITaxTot");
            bookmarkNavigator.InsertText(txtSITAXTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchIFpartner");
            bookmarkNavigator.InsertText(txtNumberOfFirms.Text).ApplyCharacterFormat(characterformat);
            // This guard gives the same result as the loop bound would on its own: with zero rows
            // the bound is -1 and nothing is copied.
            if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
            {
                int maxSchIFPartener = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
                var loopTo1 = maxSchIFPartener;
                for (i = 0; i <= loopTo1; i++)
                {
                    j = i + 2;
                    int r = j;
                    // Table 129 holds the partner-firm rows, with the same two-row header offset.
                    // Sheet columns 0 to 6 go to table columns 1 to 7.
                    IWTable IncomefrmPartnershipFirmsDetail_table = document.Sections[0].Tables[129];
                    if (i < sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1)
                    {
                        IncomefrmPartnershipFirmsDetail_table.AddRow(true, true);
                    }
                    IWParagraph paragraph1;
                    paragraph1 = ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 0]).AddParagraph();
                    paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 1]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 2]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 3]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 4]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 5]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 6]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)IncomefrmPartnershipFirmsDetail_table[r, 7]).AddParagraph().AppendText(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                }
            }
            // These two totals come after the partner table is filled. They are positioned by
            // bookmark, not by table index, so added rows do not move them.
            bookmarkNavigator.MoveToBookmark("SchIFTot1");
            bookmarkNavigator.InsertText(txtTotalAmtOfShare.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchIFTot2");
            bookmarkNavigator.InsertText(txtCapitalBalance.Text).ApplyCharacterFormat(characterformat);

            //// SCHEDULE PTI
            int maxPTI = sprPTI_Sheet1.NonEmptyRowCount - 1;
            // The payment-tax sheet has nine data columns, 0 to 8, which map to table columns 1 to
            // 9. The row-adding rule is the same as in the first table.
            var loopTo2 = maxPTI;
            for (i = 0; i <= loopTo2; i++)
            {
                j = i + 2;
                int r = j;
                // Table 137 has the same two-row offset as the tables above.
                IWTable PaymentTaxesTable = document.Sections[0].Tables[137];
                if (i < sprPTI_Sheet1.NonEmptyRowCount - 1)
                {
                    PaymentTaxesTable.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)PaymentTaxesTable[r, 0]).AddParagraph();
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 1]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 2]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 3]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 4]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 5]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 6]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 7]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 8]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)PaymentTaxesTable[r, 9]).AddParagraph().AppendText(sprPTI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            }

            ///schedule FSI
            int maxFSI = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
            var loopTo3 = maxFSI;
            for (i = 0; i <= loopTo3; i++)
            {
                // The FSI table has three rows before the data, so sheet row i goes to table row i
                // + 3. For example, sheet row 0 goes to table row 3.
                j = i + 3;
                int r = j;
                IWTable document_scheduleFSI = document.Sections[0].Tables[139];
                if (i < sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1)
                {
                    document_scheduleFSI.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)document_scheduleFSI[r, 0]).AddParagraph();
                // After the serial number, column 1 joins sheet columns 0 and 1 with two spaces
                // between them. From column 2 on, table column k receives sheet column k with no
                // shift, unlike the other tables.
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 1]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchdFSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 2]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 3]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 4]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 5]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 6]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 7]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_scheduleFSI[r, 8]).AddParagraph().AppendText(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
            }
        }
        #endregion

        #region IT TDS 
        /// <summary>
        /// Fills the advance-tax table in section 0 and the TDS 16, TDS 26QB and TCS tables in
        /// section 1, using the same row-adding pattern. It writes no bookmarks.
        /// </summary>
        private void WordIT_TDS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // This local i hides the form-level i used by WordSI, so this method leaves that
            // member unchanged.
            int i;
            ///advance tax
            var loopTo4 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                // The advance-tax table has four rows before the data, so sheet row i goes to
                // table row i + 4. Sheet columns 0 to 4 go to table columns 1 to 5.
                int r = i + 4;
                IWTable document_advancetax = document.Sections[0].Tables[148];
                if (i < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                {
                    document_advancetax.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)document_advancetax[r, 0]).AddParagraph();
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_advancetax[r, 1]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_advancetax[r, 2]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_advancetax[r, 3]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_advancetax[r, 4]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)document_advancetax[r, 5]).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            ///TDS 16
            int maxTDS16A = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            var loopTo5 = maxTDS16A;
            for (i = 0; i <= loopTo5; i++)
            {
                int r = i + 5;
                // Index 26 is counted within section 1 only, separately from the indices in
                // section 0. The three annexure tables use an offset of five rows before the data.
                IWTable Ann_TDS = document.Sections[1].Tables[26];
                if (i < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                {
                    Ann_TDS.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)Ann_TDS[r, 0]).AddParagraph();
                // Sheet columns 0 to 16 fill table columns 1 to 17, so the template table needs at
                // least 18 columns. A missing column would make the cell access fail for that row.
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 1]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 2]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 3]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 4]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 5]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 6]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 7]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 8]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 9]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 10]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 11]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 12]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 13]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 14]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 15]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 16]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS[r, 17]).AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
            }

            ///TDS 26 QB
            int maxTDS26QB = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            var loopTo6 = maxTDS26QB;
            for (i = 0; i <= loopTo6; i++)
            {
                // Same five-row offset as the TDS 16 table, on the next table in section 1. Here
                // sheet columns 0 to 17 go to table columns 1 to 18.
                int r = i + 5;
                IWTable Ann_TDS26QB = document.Sections[1].Tables[27];
                if (i < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                {
                    Ann_TDS26QB.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)Ann_TDS26QB[r, 0]).AddParagraph();
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 1]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 2]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 3]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 4]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 5]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 6]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 7]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 8]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 9]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 10]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 11]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 12]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 13]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 14]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 15]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 16]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 17]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 16].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TDS26QB[r, 18]).AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
            }

            ////TCS
            int maxTCS = sprTCS_Sheet1.NonEmptyRowCount - 1;
            var loopTo7 = maxTCS;
            for (i = 0; i <= loopTo7; i++)
            {
                int r = i + 5;
                // Table 28 is the last of the three annexure tables in a row. Sheet columns 0 to
                // 10 go to table columns 1 to 11. With an empty TCS sheet the loop never runs and
                // the template row stays blank.
                IWTable Ann_TCS = document.Sections[1].Tables[28];
                if (i < sprTCS_Sheet1.NonEmptyRowCount - 1)
                {
                    Ann_TCS.AddRow(true, true);
                }
                IWParagraph paragraph1;
                paragraph1 = ((WTextBody)Ann_TCS[r, 0]).AddParagraph();
                paragraph1.AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 7]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 8]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 9]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 10]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)Ann_TCS[r, 11]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }
        }
        #endregion
    }
}
