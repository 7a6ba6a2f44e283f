/*
 * Copies the values shown on this tax-return form into a Syncfusion Word document. Rows of several
 * FarPoint grid sheets go into fixed tables of the document's second section, picked by index.
 * Text box, combo box and masked box values are inserted at named bookmarks. The populate method
 * expects the caller to pass three things: a loaded template whose tables already hold their
 * header rows and one data row, a bookmark navigator over that same document, and one character
 * format applied to nearly every inserted piece of text. Three Advance handlers each grow their
 * grid by one row when the user moves forward past the last cell, so entry can carry on in a fresh
 * row.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using ElvaTec;
using Syncfusion.DocToPDFConverter;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Works in a fixed order: the advance tax, TDS 16A, TDS 26QB and TCS tables first, then
        /// the SchBTI and SchBTTI bookmarks, then the two Schedule BA tables, the outside-India
        /// tick and the verification block. The three ref arguments are only used, never
        /// reassigned, so the caller's own document and format objects are the ones written into.
        /// Nothing already in the template is replaced; running this again on the same document
        /// would add rows and insert every value a second time.
        /// </summary>
        private void PopulateWordBankSchedule_TDS_TI(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // One table variable serves every table below; each loop or block assigns it before
            // writing, so a value never carries over from the previous table.
            IWTable newTable_2;
            // i_2 is the grid row being read, k_2 the matching document table row, and loopTo_2
            // the last grid row index for whichever loop is running.
            int i_2, k_2, loopTo_2;

            {
                // NonEmptyRowCount minus one is the index of the last filled grid row; with no
                // filled rows this is -1, the loop body never runs, and the table stays exactly as
                // in the template.
                loopTo_2 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
                for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                {
                    // Rows 0 to 3 of this table are the template header, so grid row 0 lands in
                    // document row 4; three grid rows are written to document rows 4, 5 and 6.
                    k_2 = i_2 + 4;
                    // The same table is fetched on every pass, chosen by its position in section
                    // 1, so adding or removing a table earlier in the template changes which table
                    // receives these rows.
                    newTable_2 = document.Sections[1].Tables[54];
                    // A row is added for every grid row except the last, because the template
                    // already holds one data row. With N grid rows that makes N-1 added rows,
                    // exactly covering document rows 4 to 4+N-1. Adding on the final pass as well
                    // would leave one unused row.
                    if (i_2 < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                        newTable_2.AddRow(true, true);
                    // Column 0 gets a one-based serial number, and grid column j goes into
                    // document column j+1, so grid column 0 fills document column 1.
                    newTable_2[k_2, 0].AddParagraph().AppendText((i_2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    // Only grid columns 0 to 4 are copied into this table; any later grid columns
                    // are not exported.
                    newTable_2[k_2, 5].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i_2, 4].Text).ApplyCharacterFormat(characterformat);
                }

                //*****TDS - 16A '********
                loopTo_2 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
                // Same pattern as the advance tax loop, with zero filled rows again skipping the
                // table entirely.
                for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                {
                    // This table's header takes rows 0 to 4, so data starts at document row 5; the
                    // first grid row goes to row 5, the second to row 6.
                    k_2 = i_2 + 5;
                    // Table index 55 of section 1; the writes below assume it has at least 17
                    // columns, from serial column 0 to column 16.
                    newTable_2 = document.Sections[1].Tables[55];
                    // The add-all-but-last rule again keeps the number of data rows equal to the
                    // number of filled grid rows.
                    if (i_2 < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                        newTable_2.AddRow(true, true);
                    // Serial first, then grid columns 0 to 15 into document columns 1 to 16, the
                    // same one-column shift as above.
                    newTable_2[k_2, 0].AddParagraph().AppendText((i_2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 4].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 5].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 6].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 7].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 8].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 9].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 10].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 11].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 12].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 13].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 14].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i_2, 15].Text).ApplyCharacterFormat(characterformat);
                }

                // **********TDS - 26QB '*********
                loopTo_2 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
                // Loops over the filled rows of the 26QB sheet with the same empty-sheet
                // behaviour.
                for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                {
                    // Data again starts at document row 5, under a five-row header.
                    k_2 = i_2 + 5;
                    // Table index 57; it must have at least 19 columns, because the writes below
                    // reach document column 18.
                    newTable_2 = document.Sections[1].Tables[57];
                    // One row is added per grid row except the last, so the template's single data
                    // row is reused for the first entry.
                    if (i_2 < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                        newTable_2.AddRow(true, true);
                    // Serial in column 0; grid columns 0 to 17 follow in document columns 1 to 18.
                    newTable_2[k_2, 0].AddParagraph().AppendText((i_2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 4].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 5].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 6].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 7].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 8].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 9].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 10].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 11].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 12].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 13].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 14].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 15].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 17].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 16].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 18].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i_2, 17].Text).ApplyCharacterFormat(characterformat);
                }

                // '********TCS****************
                loopTo_2 = sprTCS_Sheet1.NonEmptyRowCount - 1;
                // Loops over the filled rows of the TCS sheet; with no filled rows the table is
                // left untouched.
                for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                {
                    // Data starts at document row 5, as with the two TDS tables.
                    k_2 = i_2 + 5;
                    // Table index 59, filled with a serial and grid columns 0 to 6 in document
                    // columns 1 to 7.
                    newTable_2 = document.Sections[1].Tables[59];
                    if (i_2 < sprTCS_Sheet1.NonEmptyRowCount - 1)
                        newTable_2.AddRow(true, true);
                    newTable_2[k_2, 0].AddParagraph().AppendText((i_2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 4].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 5].Text).ApplyCharacterFormat(characterformat);
                    newTable_2[k_2, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i_2, 6].Text).ApplyCharacterFormat(characterformat);
                }

                // ************SchBTI - 1'*************
                bookmarkNavigator.MoveToBookmark("SchBTI1");
                // From here on, each value is placed by moving the navigator to a named bookmark
                // and inserting the control's current text there. The text goes in exactly as
                // displayed, with no number formatting or checks, so an empty box inserts empty
                // text.
                bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 2'
                bookmarkNavigator.MoveToBookmark("SchBTI2i");
                // The SchBTI2 bookmarks each take one business-income figure from its own text
                // box; the total at SchBTI2vi is read from a box too, not summed here.
                bookmarkNavigator.InsertText(txtPGFromBusiness.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI2ia");
                bookmarkNavigator.InsertText(txtRawdiambusiness.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI2ii");
                bookmarkNavigator.InsertText(txtPFFromSpeculativeBusiness.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI2iii");
                bookmarkNavigator.InsertText(txtPFFromSpecifiedBusiness.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI2v");
                bookmarkNavigator.InsertText(txt115BBG.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI2vi");
                bookmarkNavigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 3
                bookmarkNavigator.MoveToBookmark("SchBTI3ai");
                // The SchBTI3a bookmarks take the short-term figures and SchBTI3b the long-term
                // ones, each from a separate text box. SchBTI3c receives the combined figure shown
                // in txtCGIncome.
                bookmarkNavigator.InsertText(txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI3aib");
                bookmarkNavigator.InsertText(txtSTCG20Per.Text).ApplyCharacterFormat(characterformat);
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
                bookmarkNavigator.MoveToBookmark("SchBTI3biib");
                bookmarkNavigator.InsertText(txtLTCG125Per.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI3bii");
                bookmarkNavigator.InsertText(txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI3biii");
                bookmarkNavigator.InsertText(txtLTCGDTAARate.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI3biv");
                bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI3c");
                bookmarkNavigator.InsertText(txtCGIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 4
                bookmarkNavigator.MoveToBookmark("SchBTI4a");
                // Item 4 follows the same pattern, with four bookmarks for the other-sources
                // figures and their total.
                bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI4b");
                bookmarkNavigator.InsertText(txtIncSplRate.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI4c");
                bookmarkNavigator.InsertText(txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI4d");
                bookmarkNavigator.InsertText(txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 5'
                bookmarkNavigator.MoveToBookmark("SchBTI5");
                bookmarkNavigator.InsertText(txtTotal.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 6'
                bookmarkNavigator.MoveToBookmark("SchBTI6");
                bookmarkNavigator.InsertText(txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 7'
                bookmarkNavigator.MoveToBookmark("SchBTI7");
                bookmarkNavigator.InsertText(txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 8'
                bookmarkNavigator.MoveToBookmark("SchBTI8");
                bookmarkNavigator.InsertText(txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI-9'
                bookmarkNavigator.MoveToBookmark("SchBTI9");
                bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 10'
                bookmarkNavigator.MoveToBookmark("SchBTI10");
                bookmarkNavigator.InsertText(txtSplIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 11'
                bookmarkNavigator.MoveToBookmark("SchBTI11a");
                // Item 11 is split across three bookmarks, each filled from a different deduction
                // text box.
                bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI11b");
                bookmarkNavigator.InsertText(txtDeductVIAII.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTI11c");
                bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 12'
                bookmarkNavigator.MoveToBookmark("SchBTI12");
                bookmarkNavigator.InsertText(txtDeduction10A.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 13'
                bookmarkNavigator.MoveToBookmark("SchBTI13");
                bookmarkNavigator.InsertText(txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 14'
                bookmarkNavigator.MoveToBookmark("SchBTI14");
                bookmarkNavigator.InsertText(txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 15'
                bookmarkNavigator.MoveToBookmark("SchBTI15");
                bookmarkNavigator.InsertText(txtIncChargeableNormalRate.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 16'
                bookmarkNavigator.MoveToBookmark("SchBTI16");
                bookmarkNavigator.InsertText(txtAgriIncome.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 17'
                bookmarkNavigator.MoveToBookmark("SchBTI17");
                bookmarkNavigator.InsertText(txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTI - 18'
                bookmarkNavigator.MoveToBookmark("SchBTI18");
                bookmarkNavigator.InsertText(txtDeemedncome115JB.Text).ApplyCharacterFormat(characterformat);


                // 'SchBTTI - 1'
                bookmarkNavigator.MoveToBookmark("SchBTTI1a");
                // The SchBTTI bookmarks take the tax computation figures in the same way, starting
                // with the four values under item 1.
                bookmarkNavigator.InsertText(txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI1b");
                bookmarkNavigator.InsertText(txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI1c");
                bookmarkNavigator.InsertText(txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI1d");
                bookmarkNavigator.InsertText(txtdeemedTax.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-2'
                bookmarkNavigator.MoveToBookmark("SchBTTI2a");
                // Item 2 fills seven bookmarks; the sub-items go to SchBTTI2di and SchBTTI2diii.
                bookmarkNavigator.InsertText(txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2b");
                bookmarkNavigator.InsertText(txtSplRateTax.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2c");
                bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2di");
                bookmarkNavigator.InsertText(txtSur25.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2diii");
                bookmarkNavigator.InsertText(txtTotalSur.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2e");
                bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI2f");
                bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-3'
                bookmarkNavigator.MoveToBookmark("SchBTTI3");
                bookmarkNavigator.InsertText(txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-4'
                bookmarkNavigator.MoveToBookmark("SchBTTI4");
                bookmarkNavigator.InsertText(txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-5'
                bookmarkNavigator.MoveToBookmark("SchBTTI5");
                bookmarkNavigator.InsertText(txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-6'
                bookmarkNavigator.MoveToBookmark("SchBTTI6a");
                // The relief figures and their total come from three text boxes; nothing is added
                // up in this method.
                bookmarkNavigator.InsertText(txtRelief90.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI6b");
                bookmarkNavigator.InsertText(txtRelief91.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI6c");
                bookmarkNavigator.InsertText(txtTotalRelief.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-7'
                bookmarkNavigator.MoveToBookmark("SchBTTI7");
                bookmarkNavigator.InsertText(txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-8'
                bookmarkNavigator.MoveToBookmark("SchBTTI8a");
                // Item 8 takes four interest figures plus the total from txtTotalInterest.
                bookmarkNavigator.InsertText(txtInt234A.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI8b");
                bookmarkNavigator.InsertText(txtInt234B.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI8c");
                bookmarkNavigator.InsertText(txtInt234C.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI8d");
                bookmarkNavigator.InsertText(txtInt234F.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI8e");
                bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-9'
                bookmarkNavigator.MoveToBookmark("SchBTTI9");
                bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI-10'
                bookmarkNavigator.MoveToBookmark("SchBTTI10a");
                // Item 10 inserts four tax-paid components and their total separately; the total
                // is whatever txtTotalTaxesPaid shows.
                bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI10b");
                bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI10c");
                bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI10d");
                bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("SchBTTI10e");
                bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI- 11'
                bookmarkNavigator.MoveToBookmark("SchBTTI11");
                bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);

                // 'SchBTTI - 12'
                bookmarkNavigator.MoveToBookmark("SchBTTI12");
                bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);

                //'Schedule BA - 6'
                if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                {
                    // The row-count guard means the table is only fetched when there is something
                    // to write. Here data starts at document row 2, the serial goes into column 2,
                    // and grid columns 0 to 3 fill document columns 3 to 6; document columns 0 and
                    // 1 of each data row are not written.
                    newTable_2 = document.Sections[1].Tables[51];
                    loopTo_2 = sprSchBA_Sheet1.NonEmptyRowCount - 1;
                    for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                    {
                        // Two header rows precede the data, so grid row 0 lands in document row 2
                        // and grid row 1 in row 3.
                        k_2 = i_2 + 2;
                        // The same add-all-but-last rule applies: N filled grid rows give N-1
                        // added rows on top of the template's one.
                        if (i_2 < sprSchBA_Sheet1.NonEmptyRowCount - 1)
                            newTable_2.AddRow(true, true);
                        // Conversion.Val on the integer i_2 + 1 returns a Double whose ToString is
                        // a plain whole number, so the first row shows 1.
                        newTable_2[k_2, 2].AddParagraph().AppendText(Conversion.Val(i_2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                // ' 'Schedule BA - 7'
                if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
                {
                    // The same layout as the table above, data from document row 2 with the serial
                    // in column 2, filled from the foreign bank sheet.
                    newTable_2 = document.Sections[1].Tables[52];
                    loopTo_2 = sprBankForeign_Sheet1.NonEmptyRowCount - 1;
                    for (i_2 = 0; i_2 <= loopTo_2; i_2++)
                    {
                        k_2 = i_2 + 2;
                        // Rows are again added for every grid row except the last.
                        if (i_2 < sprBankForeign_Sheet1.NonEmptyRowCount - 1)
                            newTable_2.AddRow(true, true);
                        newTable_2[k_2, 2].AddParagraph().AppendText(Conversion.Val(i_2 + 1).ToString());
                        newTable_2[k_2, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i_2, 0].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i_2, 1].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i_2, 2].Text).ApplyCharacterFormat(characterformat);
                        newTable_2[k_2, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[i_2, 3].Text).ApplyCharacterFormat(characterformat);
                    }
                }

                // 'Schedule TTI - 14'
                if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
                {
                    // CompareString with false does a binary, case-sensitive comparison, so only
                    // the exact text Yes ticks this bookmark; any other text, including an empty
                    // selection, falls through to the next test.
                    bookmarkNavigator.MoveToBookmark("SchBTTI14y");
                    // A check mark character is inserted rather than the combo text, so the
                    // document shows a tick at the chosen answer.
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                else if (Operators.CompareString(cboYNOutsideIndia.Text, "No", false) == 0)
                {
                    // Only the exact text No ticks this bookmark; a value other than Yes or No
                    // leaves both bookmarks unticked.
                    bookmarkNavigator.MoveToBookmark("SchBTTI14n");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }

                //'Verification Place'
                bookmarkNavigator.MoveToBookmark("Verifyname");
                // The verification block is written last. Name, parent name, capacity, PAN and
                // place come from their controls as displayed.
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
                // The date goes in as the masked box's Text, with no reformatting.
                bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
            }
        }

        /// <summary>
        /// Raised by the FarPoint grid when the user tries to move past the edge of the sheet; only
        /// forward moves change anything.
        /// </summary>
        private void sprOwnership_Advance(object sender, AdvanceEventArgs e)
        {
            // Backward advances, where AdvanceNext is false, leave the sheet as it is.
            if (e.AdvanceNext)
            {
                // Adds one blank row at the end so the cursor has a row to move into. Blank
                // trailing rows do not raise NonEmptyRowCount, so loops bounded by it, like those
                // above, do not pick them up.
                sprOwnership_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Same forward-only row growth as the ownership handler, for the audit section sheet.
        /// </summary>
        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Each forward advance adds exactly one row, so repeated advances keep growing the
                // sheet one row at a time.
                sprAuditSec_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Same forward-only row growth, for the holding status sheet.
        /// </summary>
        private void sprHoldingStatus_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The row count only ever grows here; this handler never removes rows.
                sprHoldingStatus_Sheet1.RowCount += 1;
            }
        }
    }
}
