/*
 * Fills a Word document (Syncfusion DocIO) with values taken from the form. Each method moves a
 * bookmarks navigator through named bookmarks and inserts the text of a text box, combo box or
 * spreadsheet cell at each one. The caller's single character format is applied to every inserted
 * run. Rows from spreadsheet sheets are copied into tables of the document's first section, which
 * are found by position and grown with AddRow until every sheet row has a table row. The caller
 * supplies a document already holding these bookmarks and tables, and handles saving or showing it
 * afterwards; neither method reads anything back from the document.
 */
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using MySql.Data.MySqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26
    {
        /// <summary>
        /// Writes the income and tax figures, the SchBA and foreign bank rows, and the verification
        /// details. Each bookmark is filled in two steps: MoveToBookmark places the navigator
        /// inside the named bookmark, then InsertText puts the control's current text there. Values
        /// are copied exactly as displayed, with no parsing or rounding, so an empty text box
        /// leaves its bookmark with empty text. The three ref parameters are only used to call
        /// members on their objects; none of them is reassigned.
        /// </summary>
        private void WordBTI_BTII(
            ref BookmarksNavigator bookmarkNavigator,
            ref WCharacterFormat characterformat,
            ref WordDocument document
        )
        {
            // Each bookmark name is tied to its control only by the string literal here, so a
            // bookmark renamed in the template must be renamed in this string too.
            bookmarkNavigator.MoveToBookmark("SchTI1");
            // InsertText returns the inserted text range, and ApplyCharacterFormat formats only
            // that range, leaving the surrounding template text in its own style.
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSalIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI2");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtHPIncome.Text))
                .ApplyCharacterFormat(characterformat);

            // The short-term and long-term lines and their totals, txtTotalSTCG, txtLTCG and
            // txtCGIncome, each come from their own text box. These totals are not recomputed from
            // the lines above them here, so they are only as current as the form's own
            // calculation.
            bookmarkNavigator.MoveToBookmark("SchTI3ai");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSTCG20Per.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3aii");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSTCG30Per.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3aiii");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSTCGAppRate.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3aiv");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSTCGSpecialRateDTAA.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3av");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotalSTCG.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3bi");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtLTCG125Per.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3biii");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtLTCGSpecialRateDTAA.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3biv");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtLTCG.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtCGIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtBTI3d.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI3e");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtBTI3e.Text))
                .ApplyCharacterFormat(characterformat);

            // The other-sources lines, including the total in txtTotalOtherSourceIncome, follow
            // the same one-control-per-bookmark pattern.
            bookmarkNavigator.MoveToBookmark("SchTI4a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtOtherIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtIncSplRate.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRaceHorseIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI4d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotalOtherSourceIncome.Text))
                .ApplyCharacterFormat(characterformat);

            // SchTI5 to SchTI17 carry the running totals, set-offs and deductions, all copied as
            // text; no sum or difference is checked between them in this method.
            bookmarkNavigator.MoveToBookmark("SchTI5");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotal.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI6");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtLossesOfCurrentYear.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI7");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtBalanceAftSetOff.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI8");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtBfLossesSetOff.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI9");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtGrossTotalIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI10");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSplIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI11");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtDeductionChapVIA.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI12");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtBalanceTotalIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI13");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSchSITotalIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI14");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtAgriIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI15");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtAggregateIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI16");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtLossesOfCrYear.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTI17");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTI115JC.Text))
                .ApplyCharacterFormat(characterformat);

            // The SchTT bookmarks take the tax computation, starting with the deemed-income
            // figures in SchTT1a to SchTT1d. Whatever formatting the text boxes show appears
            // unchanged in the document.
            bookmarkNavigator.MoveToBookmark("SchTT1a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtdeemedIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtDeemedSurcharge.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtdeemedEducation.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT1d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtdeemedTax.Text))
                .ApplyCharacterFormat(characterformat);

            // Tax at normal and special rates, rebates and the tax after rebate are each copied
            // from their own box, in the order of the bookmark names.
            bookmarkNavigator.MoveToBookmark("SchTT2a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtNormalRateTax.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSplRateTax.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRebate.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTaxPayableOnTotalIncome.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2e");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRebate87A.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2f");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTaxPybleOnRebate.Text))
                .ApplyCharacterFormat(characterformat);

            // The three surcharge bookmarks, SchTT2gi to SchTT2giii, are filled independently; the
            // total in txtTotSurcharge is not derived from the first two here.
            bookmarkNavigator.MoveToBookmark("SchTT2gi");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSurcharge25per.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2gii");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSurcharge.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT2giii");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotSurcharge.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTTh");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtEduCess.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTTi");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtGrossTaxLiability.Text))
                .ApplyCharacterFormat(characterformat);

            // SchTT3 to SchTT5 take the gross payable and the 115JD figures from their own text
            // boxes.
            bookmarkNavigator.MoveToBookmark("SchTT3");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtGrossTaxPayable.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT4");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTaxPaid115JD.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT5");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTaxPayable115JD.Text))
                .ApplyCharacterFormat(characterformat);

            // Relief lines SchTT11a to SchTT11c and their total in SchTT11d.
            bookmarkNavigator.MoveToBookmark("SchTT11a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRelief89.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRelief90.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRelief91.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT11d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotalRelief.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT12");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtNetTaxLiability.Text))
                .ApplyCharacterFormat(characterformat);

            // Interest lines SchTT13a to SchTT13e, with SchTT13da placed between 13d and 13e and
            // read from txtInt234I.
            bookmarkNavigator.MoveToBookmark("SchTT13a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtInt234A.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtInt234B.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtInt234C.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtInt234F.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13da");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtInt234I.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT13e");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotalInterest.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT14");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtAggregateLiability.Text))
                .ApplyCharacterFormat(characterformat);

            // Taxes paid, SchTT15a to SchTT15e, are followed by tax payable and refund. Both
            // SchTT16 and SchTT17 are written every time, whichever of the two is blank or zero on
            // the form.
            bookmarkNavigator.MoveToBookmark("SchTT15a");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtAdvTaxPaid.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT15b");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTDSPaid.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT15c");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTCSPaid.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT15d");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtSATaxPaid.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT15e");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTotalTaxesPaid.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT16");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtTaxPayable.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchTT17");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtRefund.Text))
                .ApplyCharacterFormat(characterformat);

            // The SchBA bookmark gets a check mark whether or not sprSchBA_Sheet1 has any rows.
            bookmarkNavigator.MoveToBookmark("SchBA");
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

            // Because the arithmetic is checked, an overflow throws OverflowException instead of
            // wrapping. For an empty sheet num1 is -1, so the loop body never runs and num2 stays
            // 0; this later makes the bank rows start at table row 1.
            int num1 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
            // num2 ends up holding the last table row written by this loop, and the second loop
            // continues from the row after it.
            int num2 = 0;
            int index1;
            // Sheet row index1 is written to table row index1 + 1, so table row 0 stays as the
            // template has it. For example, three sheet rows go to table rows 1, 2 and 3, and num2
            // ends at 3.
            for (index1 = 0; index1 <= num1; index1 = checked(index1 + 1))
            {
                num2 = checked(index1 + 1);
                // The table is chosen by its position: index 88 among the first section's tables.
                // Adding or removing a table before it in the template shifts which table this
                // picks. It is fetched again on each pass, but it is the same table every time.
                IWTable table = document.Sections[0].Tables[88];
                // A row is appended for every sheet row except the last, so the template must
                // already contain a data row at index 1 for the first entry. With three sheet
                // rows, two rows are appended and table rows 1 to 3 are used. Each row is appended
                // before writing, so the row needed on the next pass already exists.
                if (index1 < checked(sprSchBA_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);
                // Column 2 gets a one-based serial number, and columns 3 to 7 get sheet columns 0
                // to 4 in order; columns 0 and 1 receive no text. AddParagraph puts each value in
                // a new paragraph after whatever the cell already holds.
                table[num2, 2]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(checked(index1 + 1)))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 3]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprSchBA_Sheet1.Cells[index1, 0].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 4]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprSchBA_Sheet1.Cells[index1, 1].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 5]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprSchBA_Sheet1.Cells[index1, 2].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 6]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprSchBA_Sheet1.Cells[index1, 3].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 7]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprSchBA_Sheet1.Cells[index1, 4].Text))
                    .ApplyCharacterFormat(characterformat);
            }

            // num3 is the first table row after the last SchBA row. With three SchBA rows it is 4;
            // with an empty SchBA sheet it is 1.
            int num3 = checked(num2 + 1);
            int lastBankRow = checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
            int index2;
            // Foreign bank sheet row index2 goes to table row index2 + num3 of the same table 88,
            // continuing below the SchBA rows, and its serial numbers start again at 1.
            for (index2 = 0; index2 <= lastBankRow; index2 = checked(index2 + 1))
            {
                num2 = checked(index2 + num3);
                IWTable table = document.Sections[0].Tables[88];
                // Inside this loop index2 is always below NonEmptyRowCount, so, unlike the first
                // loop, a row is appended on every pass. For example, with SchBA rows in 1 to 3
                // and two bank rows, two rows are appended and the bank rows are written to table
                // rows 4 and 5.
                if (index2 < sprBankForeign_Sheet1.NonEmptyRowCount)
                    table.AddRow(true, true);

                // Only columns 2 to 6 are filled for bank rows, from sheet columns 0 to 3; column
                // 7 of these rows receives no text.
                table[num2, 2]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(checked(index2 + 1)))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 3]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprBankForeign_Sheet1.Cells[index2, 0].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 4]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprBankForeign_Sheet1.Cells[index2, 1].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 5]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprBankForeign_Sheet1.Cells[index2, 2].Text))
                    .ApplyCharacterFormat(characterformat);

                table[num2, 6]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprBankForeign_Sheet1.Cells[index2, 3].Text))
                    .ApplyCharacterFormat(characterformat);
            }

            // SelectedIndex 0 marks Yes. Any other index, including -1 when nothing is selected,
            // marks No, so exactly one of the two bookmarks gets a check mark.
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

            // The verification block copies the name, father's name, PAN and place from their text
            // boxes as typed.
            bookmarkNavigator.MoveToBookmark("VerFullName");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtFullName.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerFatherName");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtFatherName.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerPAN");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtVerificationPAN.Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("VerPlace");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtVerPlace.Text))
                .ApplyCharacterFormat(characterformat);

            // The date comes from mskFormDate.Text as displayed, with no date parsing or
            // reformatting.
            bookmarkNavigator.MoveToBookmark("VerDate");
            bookmarkNavigator
                .InsertText(Conversions.ToString(mskFormDate.Text))
                .ApplyCharacterFormat(characterformat);

            // cboCapacity contributes its displayed text, whereas cboYNOutsideIndia above is
            // tested by its index.
            bookmarkNavigator.MoveToBookmark("VerCapacity");
            bookmarkNavigator
                .InsertText(Conversions.ToString(cboCapacity.Text))
                .ApplyCharacterFormat(characterformat);
        }

        /// <summary>
        /// Writes the Sch5A block, the immovable asset table and the Schedule AL amounts. Bookmarks
        /// are filled the same way as in WordBTI_BTII, but most values come from fixed cells of
        /// spreadsheet sheets instead of text boxes. Moving a row or column in those sheets
        /// therefore changes what each bookmark receives without raising any error.
        /// </summary>
        private void Word5A_AL(
            ref BookmarksNavigator bookmarkNavigator,
            ref WCharacterFormat characterformat,
            ref WordDocument document
        )
        {
            // Cells [0, 2] and [1, 2] of sprITR2Sch5A_Sheet1 feed the Sch5AName and Sch5APAN
            // bookmarks.
            bookmarkNavigator.MoveToBookmark("Sch5AName");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5APAN");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[1, 2].Text))
                .ApplyCharacterFormat(characterformat);

            // Each bookmark named Sch5A followed by two digits d and c reads sheet row d + 2,
            // column c. For example, Sch5A34 reads row 5, column 4, and Sch5A12 reads row 3,
            // column 2. Only rows 3, 5 and 6 and columns 2 to 5 are read this way.
            bookmarkNavigator.MoveToBookmark("Sch5A12");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 2].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A13");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 3].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A14");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 4].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A15");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[3, 5].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A32");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 2].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A33");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 3].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A34");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 4].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A35");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[5, 5].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A42");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 2].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A43");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 3].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A44");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 4].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch5A45");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[6, 5].Text))
                .ApplyCharacterFormat(characterformat);

            // For an empty sheet num1 is -1, so the loop is skipped and table 82 stays as in the
            // template; checked arithmetic throws on overflow.
            int num1 = checked(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
            int index;
            for (int num2 = 0; num2 <= num1; num2 = checked(num2 + 1))
            {
                // Sheet row num2 goes to table row num2 + 4, so table rows 0 to 3 stay as the
                // template has them, and the template must already contain row 4 for the first
                // asset.
                index = checked(num2 + 4);
                // The table is chosen by position, index 82 of the first section, and is looked up
                // again on each pass.
                IWTable table = document.Sections[0].Tables[82];
                // As in the SchBA loop, a row is appended for every asset except the last. With
                // two assets, one row is appended and the assets fill table rows 4 and 5.
                if (num2 < checked(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1))
                    table.AddRow(true, true);

                // Column 1 gets a one-based serial number; column 0 receives no text.
                table[index, 1]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(checked(num2 + 1)))
                    .ApplyCharacterFormat(characterformat);

                table[index, 2]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprImmovableAsset_Sheet1.Cells[num2, 0].Text))
                    .ApplyCharacterFormat(characterformat);

                // Column 3 joins sheet columns 1 to 8 with single spaces and no trimming, so empty
                // cells leave runs of spaces. For example, "A", "" and "B" in columns 1 to 3 with
                // the rest empty give "A  B" followed by five spaces. This is the only value here
                // not passed through Conversions.ToString, since the concatenation already
                // produces a string.
                table[index, 3]
                    .AddParagraph()
                    .AppendText(
                        sprImmovableAsset_Sheet1.Cells[num2, 1].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 2].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 3].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 4].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 5].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 6].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 7].Text + " " +
                        sprImmovableAsset_Sheet1.Cells[num2, 8].Text)
                    .ApplyCharacterFormat(characterformat);

                // Column 4 takes sheet column 9, the column just after the eight joined ones.
                table[index, 4]
                    .AddParagraph()
                    .AppendText(Conversions.ToString(sprImmovableAsset_Sheet1.Cells[num2, 9].Text))
                    .ApplyCharacterFormat(characterformat);
            }

            // The Schedule AL amounts come from column 1 of sprSchAL17_Sheet1 at rows 1, 2, 3 and
            // 5 to 9; rows 0 and 4 are not read.
            bookmarkNavigator.MoveToBookmark("SchALJewellery");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[1, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALArchaeology");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[2, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALVehicles");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[3, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALBank");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[5, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALShares");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[6, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALInsurance");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[7, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALLoans");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[8, 1].Text))
                .ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchALCash");
            bookmarkNavigator
                .InsertText(Conversions.ToString(sprSchAL17_Sheet1.Cells[9, 1].Text))
                .ApplyCharacterFormat(characterformat);

            // SchALD is taken from txtScheduleAL rather than the sheet, so it is not summed here
            // from the amounts written above.
            bookmarkNavigator.MoveToBookmark("SchALD");
            bookmarkNavigator
                .InsertText(Conversions.ToString(txtScheduleAL.Text))
                .ApplyCharacterFormat(characterformat);
        }
    }
}
