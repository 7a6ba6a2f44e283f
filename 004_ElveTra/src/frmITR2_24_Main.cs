/*
 * Fills a Word document from the form's current values, using the Syncfusion DocIO library. Each
 * value is written by moving a shared BookmarksNavigator to a named bookmark, inserting the
 * control's text there and giving it the caller's character format. Rows from the spreadsheet
 * sheets are added to fixed-index tables in the first section. Both methods expect a document that
 * already holds every named bookmark and tables at positions 82 and 88; the navigator, format and
 * document are all supplied by the caller.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Writes the income and tax figures, the Schedule BA table rows and the verification block
        /// into the document. Each value is the control's Text exactly as shown, with no parsing or
        /// number formatting, so an empty textbox inserts an empty string. The parameters are
        /// passed by ref, but they are never reassigned here; the method only calls into the
        /// objects it receives.
        /// </summary>
        private void WordBTI_BTII(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // Every MoveToBookmark is absolute, so each insert lands at its own bookmark whatever
            // the order of the pairs; InsertText returns the inserted range, and
            // ApplyCharacterFormat gives that range the shared format.
            bookmarkNavigator.MoveToBookmark("SchTI1");
            bookmarkNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI2");
            bookmarkNavigator.InsertText(txtHPIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3ai");
            bookmarkNavigator.InsertText(txtSTCG15Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3aii");
            bookmarkNavigator.InsertText(txtSTCG30Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3aiii");
            bookmarkNavigator.InsertText(txtSTCGAppRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3aiv");
            bookmarkNavigator.InsertText(txtSTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3av");
            bookmarkNavigator.InsertText(txtTotalSTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3bi");
            bookmarkNavigator.InsertText(txtLTCG10Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3bii");
            bookmarkNavigator.InsertText(txtLTCG20Per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3biii");
            bookmarkNavigator.InsertText(txtLTCGSpecialRateDTAA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3biv");
            bookmarkNavigator.InsertText(txtLTCG.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3c");
            bookmarkNavigator.InsertText(txtCGIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3d");
            bookmarkNavigator.InsertText(txtBTI3d.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI3e");
            bookmarkNavigator.InsertText(txtBTI3e.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI4a");
            bookmarkNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI4b");
            bookmarkNavigator.InsertText(txtIncSplRate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI4c");
            bookmarkNavigator.InsertText(txtRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI4d");
            bookmarkNavigator.InsertText(txtTotalOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI5");
            bookmarkNavigator.InsertText(txtTotal.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI6");
            bookmarkNavigator.InsertText(txtLossesOfCurrentYear.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI7");
            bookmarkNavigator.InsertText(txtBalanceAftSetOff.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI8");
            bookmarkNavigator.InsertText(txtBfLossesSetOff.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI9");
            bookmarkNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI10");
            bookmarkNavigator.InsertText(txtSplIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI11");
            bookmarkNavigator.InsertText(txtDeductionChapVIA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI12");
            bookmarkNavigator.InsertText(txtBalanceTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI13");
            bookmarkNavigator.InsertText(txtSchSITotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI14");
            bookmarkNavigator.InsertText(txtAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI15");
            bookmarkNavigator.InsertText(txtAggregateIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTI16");
            bookmarkNavigator.InsertText(txtLossesOfCrYear.Text).ApplyCharacterFormat(characterformat);

            // From here the pairs are separated by blank lines, but each still follows the same
            // move, insert and format pattern.
            bookmarkNavigator.MoveToBookmark("SchTI17");
            bookmarkNavigator.InsertText(txtTI115JC.Text).ApplyCharacterFormat(characterformat);

            // The SchTT1a to SchTT1d group takes the four deemed-income controls in the same order
            // as their bookmark suffixes a to d.
            bookmarkNavigator.MoveToBookmark("SchTT1a");
            bookmarkNavigator.InsertText(txtdeemedIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1b");
            bookmarkNavigator.InsertText(txtDeemedSurcharge.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1c");
            bookmarkNavigator.InsertText(txtdeemedEducation.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1d");
            bookmarkNavigator.InsertText(txtdeemedTax.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2a");
            bookmarkNavigator.InsertText(txtNormalRateTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2b");
            bookmarkNavigator.InsertText(txtSplRateTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2c");
            bookmarkNavigator.InsertText(txtRebate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2d");
            bookmarkNavigator.InsertText(txtTaxPayableOnTotalIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2e");
            bookmarkNavigator.InsertText(txtRebate87A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2f");
            bookmarkNavigator.InsertText(txtTaxPybleOnRebate.Text).ApplyCharacterFormat(characterformat);
            // The three surcharge bookmarks use the suffixes gi, gii and giii, matching the three
            // surcharge textboxes in that order.
            bookmarkNavigator.MoveToBookmark("SchTT2gi");
            bookmarkNavigator.InsertText(txtSurcharge25per.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2gii");
            bookmarkNavigator.InsertText(txtSurcharge.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT2giii");
            bookmarkNavigator.InsertText(txtTotSurcharge.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTTh");
            bookmarkNavigator.InsertText(txtEduCess.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTTi");
            bookmarkNavigator.InsertText(txtGrossTaxLiability.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT3");
            bookmarkNavigator.InsertText(txtGrossTaxPayable.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT4");
            bookmarkNavigator.InsertText(txtTaxPaid115JD.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT5");
            bookmarkNavigator.InsertText(txtTaxPayable115JD.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11a");
            bookmarkNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT11b");
            bookmarkNavigator.InsertText(txtRelief90.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT11c");
            bookmarkNavigator.InsertText(txtRelief91.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT11d");
            bookmarkNavigator.InsertText(txtTotalRelief.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT12");
            bookmarkNavigator.InsertText(txtNetTaxLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13a");
            bookmarkNavigator.InsertText(txtInt234A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13b");
            bookmarkNavigator.InsertText(txtInt234B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13c");
            bookmarkNavigator.InsertText(txtInt234C.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13d");
            bookmarkNavigator.InsertText(txtInt234F.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT13e");
            bookmarkNavigator.InsertText(txtTotalInterest.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT14");
            bookmarkNavigator.InsertText(txtAggregateLiability.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15a");
            bookmarkNavigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15b");
            bookmarkNavigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15c");
            bookmarkNavigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15d");
            bookmarkNavigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT15e");
            bookmarkNavigator.InsertText(txtTotalTaxesPaid.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT16");
            bookmarkNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchTT17");
            bookmarkNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterformat);

            // A tick mark is placed at SchBA on every call, whatever the sheet contents.
            bookmarkNavigator.MoveToBookmark("SchBA");
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            #region SCHEDULE_BN
            // Each non-empty row of sprSchBA_Sheet1 is copied into the document table at index 88.
            // Sheet row n goes to table row n+1, so table row 0 is never written.
            for (int Row = 0; Row <= sprSchBA_Sheet1.NonEmptyRowCount - 1; Row++)
            {
                int rInt;

                rInt = Row + 1;

                IWTable table;
                // The table is looked up by its position among the first section's tables, so
                // adding or removing a table earlier in the template would redirect every write
                // below.
                table = document.Sections[0].Tables[88];
                // A row is appended for every sheet row except the last, so the first data row
                // must already exist in the table. For example, 3 sheet rows fill table rows 1 to
                // 3 and call AddRow twice.
                if (Row < sprSchBA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                // Column 2 gets a serial number starting at 1, and columns 3 to 7 get sheet
                // columns 0 to 4; columns 0 and 1 are left untouched. AddParagraph adds a new
                // paragraph to the cell, so any text already in the cell remains.
                table[rInt, 2].AddParagraph().AppendText((Row + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rInt, 3].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Row, 0].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 4].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Row, 1].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 5].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Row, 2].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 6].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Row, 3].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 7].AddParagraph().AppendText(sprSchBA_Sheet1.Cells[Row, 4].Text).ApplyCharacterFormat(characterformat);
            }
            // Row2 points to the table row just after the last Schedule BA row. For example, with
            // 3 BA rows Row2 is 4, and foreign bank rows 0 and 1 land at table rows 4 and 5.
            int Row2 = sprSchBA_Sheet1.NonEmptyRowCount + 1;
            // The sprBankForeign_Sheet1 rows go into the same table 88, directly after the
            // Schedule BA rows.
            for (int Row = 0; Row <= sprBankForeign_Sheet1.NonEmptyRowCount - 1; Row++)
            {
                int rInt;

                rInt = Row + Row2;

                IWTable table;
                table = document.Sections[0].Tables[88];
                // Row never reaches NonEmptyRowCount inside this loop, so a row is appended on
                // every pass, unlike the first loop, which skips the last.
                if (Row < sprBankForeign_Sheet1.NonEmptyRowCount)
                {
                    table.AddRow(true, true);
                }
                // Serial numbers restart at 1 for this block, and only columns 2 to 6 are filled,
                // from sheet columns 0 to 3.
                table[rInt, 2].AddParagraph().AppendText((Row + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rInt, 3].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Row, 0].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 4].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Row, 1].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 5].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Row, 2].Text).ApplyCharacterFormat(characterformat);
                table[rInt, 6].AddParagraph().AppendText(sprBankForeign_Sheet1.Cells[Row, 3].Text).ApplyCharacterFormat(characterformat);
            }
            // Index 0 ticks the Yes bookmark; any other index, including -1 when nothing is
            // selected, ticks No.
            if (cboYNOutsideIndia.SelectedIndex == 0)
            {
                bookmarkNavigator.MoveToBookmark("SchBA15Yes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("SchBA15No");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            #endregion
            #region DEC_Verification
            // The verification fields take the controls' displayed text. For the date this is
            // whatever mskFormDate.Text returns, and for the capacity it is the combo box's
            // current text rather than its index.
            bookmarkNavigator.MoveToBookmark("VerFullName");
            bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerFatherName");
            bookmarkNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerPAN");
            bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerPlace");
            bookmarkNavigator.InsertText(txtVerPlace.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerDate");
            bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("VerCapacity");
            bookmarkNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterformat);
            #endregion
        }

        /// <summary>
        /// Fills the Schedule 5A and Schedule AL sections from fixed cells of their sheets, and
        /// adds immovable-asset rows to the table at index 82. Like the method above, it inserts
        /// raw cell text and does not reassign its ref parameters.
        /// </summary>
        private void Word5A_AL(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            #region SCH5A
            // The name and PAN come from column 2 of sheet rows 0 and 1.
            bookmarkNavigator.MoveToBookmark("Sch5AName");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5APAN");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);

            // In the Sch5A bookmark names, the last digit is the sheet column read (2 to 5), and
            // the digit before it follows the sheet row: row 3 maps to 1, row 5 to 3 and row 6 to
            // 4. Sheet row 4 is not read, and no Sch5A2x bookmark is filled.
            bookmarkNavigator.MoveToBookmark("Sch5A12");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A13");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A14");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A15");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[3, 5].Text).ApplyCharacterFormat(characterformat);

            // Sheet row 5, columns 2 to 5, fill the Sch5A3x bookmarks.
            bookmarkNavigator.MoveToBookmark("Sch5A32");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A33");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A34");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A35");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[5, 5].Text).ApplyCharacterFormat(characterformat);

            // Sheet row 6, columns 2 to 5, fill the Sch5A4x bookmarks.
            bookmarkNavigator.MoveToBookmark("Sch5A42");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A43");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 3].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A44");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 4].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch5A45");
            bookmarkNavigator.InsertText(sprITR2Sch5A_Sheet1.Cells[6, 5].Text).ApplyCharacterFormat(characterformat);


            // Each non-empty row of sprImmovableAsset_Sheet1 goes into table 82, starting at table
            // row 4, so table rows 0 to 3 are never written. As with Schedule BA, a row is
            // appended for every sheet row except the last. For example, 2 sheet rows fill table
            // rows 4 and 5 and call AddRow once.
            for (int Row = 0; Row <= sprImmovableAsset_Sheet1.NonEmptyRowCount - 1; Row++)
            {
                int rInt;

                rInt = Row + 4;

                // The table is again looked up by position on each pass; it is the same table
                // every time.
                IWTable table;
                table = document.Sections[0].Tables[82];
                if (Row < sprImmovableAsset_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                // Column 1 gets the serial number starting at 1, and column 2 gets sheet column 0.
                table[rInt, 1].AddParagraph().AppendText((Row + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rInt, 2].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Row, 0].Text).ApplyCharacterFormat(characterformat);
                // Sheet columns 1 to 8 are joined with single spaces into one cell, and empty
                // cells still contribute their separator. For example, "A", "", "B" followed by
                // five empty cells gives "A  B" with seven trailing spaces.
                table[rInt, 3].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Row, 1].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 2].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 3].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 4].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 5].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 6].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 7].Text + " " + sprImmovableAsset_Sheet1.Cells[Row, 8].Text).ApplyCharacterFormat(characterformat);
                // Sheet column 9 goes to column 4 of the table.
                table[rInt, 4].AddParagraph().AppendText(sprImmovableAsset_Sheet1.Cells[Row, 9].Text).ApplyCharacterFormat(characterformat);
            }
            #endregion
            #region SCH_AL
            // Only column 1 of sprSchAL17_Sheet1 is read, at rows 1, 2, 3, 5, 6, 7, 8 and 9; rows
            // 0 and 4 are never read.
            bookmarkNavigator.MoveToBookmark("SchALJewellery");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALArchaeology");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALVehicles");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALBank");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALShares");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALInsurance");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALLoans");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALCash");
            bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells[9, 1].Text).ApplyCharacterFormat(characterformat);

            // SchALD takes its value from txtScheduleAL rather than from the sheet.
            bookmarkNavigator.MoveToBookmark("SchALD");
            bookmarkNavigator.InsertText(txtScheduleAL.Text).ApplyCharacterFormat(characterformat);
            #endregion
        }
    }
}
