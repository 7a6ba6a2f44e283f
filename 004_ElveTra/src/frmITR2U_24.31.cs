/*
 * Fills a Word template from this form's text boxes and spreadsheet grids, and handles a few
 * control events. WordOS and WordCYLA_BFLA_CFL each receive a bookmark navigator, a character
 * format and the document. They write single values at named bookmarks, copy grid rows into tables
 * picked by position in the document's first section, and give every inserted run the same
 * character format. Both depend on the template's bookmark names, its table indexes and the rows
 * it already holds wherever no row is appended. The event handlers keep two combo boxes opposite
 * each other, grow the sprVDA grid on a forward advance, and recompute that grid's result column
 * and total on every change.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        #region WordOS

        /// <summary>
        /// Writes this method's fields into document. Scalar values go through the navigator; grid
        /// rows go straight into tables 39, 41, 42, 43 and 45 of section 0, so the template must
        /// contain every bookmark named below and at least 46 tables in its first section. The ref
        /// parameters are only read here and are never reassigned.
        /// </summary>
        private void WordOS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Each field is a move-then-insert pair. MoveToBookmark sets the position, and
            // InsertText returns the inserted text range so ApplyCharacterFormat formats only that
            // run. Reversing a pair would put the value at the previous bookmark.
            bookmarkNavigator.MoveToBookmark("SchOS1a");

            // Text is inserted exactly as typed, so an empty box inserts empty text rather than a
            // zero, unlike the fields below that go through Val.
            bookmarkNavigator.InsertText(txtDividendsIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1ai");
            bookmarkNavigator.InsertText(txtDividendOthThan22e.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1aii");
            bookmarkNavigator.InsertText(txtDividend22e.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b");
            bookmarkNavigator.InsertText(txtInterestIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b1");
            bookmarkNavigator.InsertText(txtOSbnksaving.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b2");
            bookmarkNavigator.InsertText(txtOSTermDeposit.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b3");
            // Val reads only the leading number, so the printed value is normalised: an empty box
            // prints "0", "250abc" prints "250", and "1,500" prints "1" because the comma ends the
            // number. Conversions.ToString then turns the double back into text.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTaxRefund.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b4");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPassInc.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b5");
            bookmarkNavigator.InsertText(txtIntrstSec10XIFirstProviso.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b6");
            bookmarkNavigator.InsertText(txtIntrstSec10XISecondProviso.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b7");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b8");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1b9");
            bookmarkNavigator.InsertText(txtOSotherinterest.Text).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchOS1c");
            bookmarkNavigator.InsertText(txtRentalIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d");
            bookmarkNavigator.InsertText(txtTot562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d1");
            bookmarkNavigator.InsertText(txtOSaggrtvaluewithoutcons562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d2");
            bookmarkNavigator.InsertText(txtimmovpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d3");
            bookmarkNavigator.InsertText(txtimmovpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d4");
            bookmarkNavigator.InsertText(txtanyotherpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS1d5");
            bookmarkNavigator.InsertText(txtanyotherpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOSFamilyPension");
            bookmarkNavigator.InsertText(txtFamilyPension.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SalNotified89A");
            bookmarkNavigator.InsertText(txtOSNotified89A.Text).ApplyCharacterFormat(characterformat);

            short sprOS89A_Sheet1_RowCount, I;
            // NonEmptyRowCount minus one is the last row index to read. With no filled rows it is
            // -1 and the loop body never runs. The checked cast to short throws OverflowException
            // if more than 32768 rows are counted.
            sprOS89A_Sheet1_RowCount = checked((short)(sprOS89A_Sheet1.NonEmptyRowCount - 1));
            for (I = 0; I <= sprOS89A_Sheet1_RowCount; I = checked((short)(I + 1)))
            {
                // CompareString with false is a case-sensitive binary comparison, so "us-United
                // States" or a label with a trailing space matches none of the three and that
                // row's amount is not printed. The three labels differ, so a row can match at most
                // one of them.
                if (Operators.CompareString(sprOS89A_Sheet1.Cells[I, 0].Text, "US-United States", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSUSA89A");
                    // Column 1 of the matching row holds the amount written at that country's
                    // bookmark.
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                }

                if (Operators.CompareString(sprOS89A_Sheet1.Cells[I, 0].Text, "UK-United Kingdom", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSUK89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                }

                if (Operators.CompareString(sprOS89A_Sheet1.Cells[I, 0].Text, "CA-Canada", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSCanada89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // Each insert moves first, so the position the country loop left the navigator in has
            // no effect on what follows.
            bookmarkNavigator.MoveToBookmark("SalOthNotified89A");
            bookmarkNavigator.InsertText(txtOSOthNotified89A.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("schOS89AClaim");
            bookmarkNavigator.InsertText(txtIncomeNotifiedPrYr89AOS.Text).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("schOS562Xii");
            bookmarkNavigator.InsertText(txtSec562XII.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("schOS562Xiii");
            bookmarkNavigator.InsertText(txtSec562XIII.Text).ApplyCharacterFormat(characterformat);


            bookmarkNavigator.MoveToBookmark("SchOS1eTot");
            bookmarkNavigator.InsertText(txtOSOthers.Text).ApplyCharacterFormat(characterformat);

            short sprSI_RowCount;
            sprSI_RowCount = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
            // Copies the grid into table 39 without using the navigator.
            for (I = 0; I <= sprSI_RowCount; I = checked((short)(I + 1)))
            {
                short J;
                J = checked((short)(I + 1));
                // Tables are found by position in the first section, so adding or removing a table
                // earlier in the template shifts every index used in this file.
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[39];
                // A row is appended for every grid row except the last, so the template needs one
                // empty data row at index 1. With three filled rows, I=0 and I=1 each append, rows
                // 1, 2 and 3 are written, and no blank row is left over.
                if (I < checked(sprOSOther_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow();
                // Column 0 gets a one-based serial number, and columns 1 and 2 take the displayed
                // text of grid columns 0 and 1.
                table1[J, 0].AddParagraph().AppendText(checked(I + 1).ToString()).ApplyCharacterFormat(characterformat);
                table1[J, 1].AddParagraph().AppendText(sprOSOther_Sheet1.Cells[I, 0].Text).ApplyCharacterFormat(characterformat);
                table1[J, 2].AddParagraph().AppendText(sprOSOther_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                J = checked((short)(J + 1));
            }

            bookmarkNavigator.MoveToBookmark("SchOS2");
            // Every field from here through Sch2DTot goes through Val, so each prints a number,
            // and "0" when its box is empty.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTotSI.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2a");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("schOS115BBJ");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtWinningonlinegame.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTot115BBE.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b1");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS68.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b2");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b3");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69A.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b4");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69B.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b5");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69C.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS2b6");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOS69D.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch2cAsYr");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFAY.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch2cIncBen");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFIncome.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch2cTaxben");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSPFTax.Text))).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("Sch2DTot");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text))).ApplyCharacterFormat(characterformat);

            short sprOSSI_Sheet1_RowCount;
            sprOSSI_Sheet1_RowCount = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
            for (I = 0; I <= sprOSSI_Sheet1_RowCount; I = checked((short)(I + 1)))
            {
                short J;
                J = checked((short)(I + 2));
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[41];
                if (I < checked(sprOSSI_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow();
                table1[J, 0].AddParagraph().AppendText(checked(I + 1).ToString()).ApplyCharacterFormat(characterformat);
                table1[J, 1].AddParagraph().AppendText(sprOSSI_Sheet1.Cells[I, 0].Text).ApplyCharacterFormat(characterformat);
                table1[J, 2].AddParagraph().AppendText(sprOSSI_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                J = checked((short)(J + 1));
            }

            short sprOSPTISI_Sheet1_RowCount;
            sprOSPTISI_Sheet1_RowCount = checked((short)(sprOSPTISI_Sheet1.NonEmptyRowCount - 1));
            for (I = 0; I <= sprOSPTISI_Sheet1_RowCount; I = checked((short)(I + 1)))
            {
                short J;
                // Same layout and row rule as table 41, here copying the sprOSPTISI grid into
                // table 42.
                J = checked((short)(I + 2));
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[42];
                if (I < checked(sprOSPTISI_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow();
                table1[J, 0].AddParagraph().AppendText(checked(I + 1).ToString()).ApplyCharacterFormat(characterformat);
                table1[J, 1].AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[I, 0].Text).ApplyCharacterFormat(characterformat);
                table1[J, 2].AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                J = checked((short)(J + 1));
            }

            bookmarkNavigator.MoveToBookmark("Sch2f");
            bookmarkNavigator.InsertText(txtOS_SI_PassIncome.Text).ApplyCharacterFormat(characterformat);

            short sprOS2_Sheet1_RowCount;
            sprOS2_Sheet1_RowCount = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (I = 0; I <= sprOS2_Sheet1_RowCount; I = checked((short)(I + 1)))
            {
                short J;
                J = checked((short)(I + 3));
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[43];
                if (I < checked(sprOS2_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow();
                table1[J, 0].AddParagraph().AppendText(checked(I + 1).ToString()).ApplyCharacterFormat(characterformat);
                table1[J, 1].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 0].Text).ApplyCharacterFormat(characterformat);
                table1[J, 2].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                // Grid columns 2 and 3 are joined with a space into one cell: "A" and "B" become
                // "A B", and two empty cells give a single space. Grid columns 4 to 9 then map
                // one-to-one, so the grid is read up to column 9 and the table row needs cells 0
                // to 9.
                table1[J, 3].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 2].Text + " " + sprOS2_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                table1[J, 4].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 4].Text).ApplyCharacterFormat(characterformat);
                table1[J, 5].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 5].Text).ApplyCharacterFormat(characterformat);
                table1[J, 6].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 6].Text).ApplyCharacterFormat(characterformat);
                table1[J, 7].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 7].Text).ApplyCharacterFormat(characterformat);
                table1[J, 8].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 8].Text).ApplyCharacterFormat(characterformat);
                table1[J, 9].AddParagraph().AppendText(sprOS2_Sheet1.Cells[I, 9].Text).ApplyCharacterFormat(characterformat);
                J = checked((short)(J + 1));
            }

            bookmarkNavigator.MoveToBookmark("SchOS3a");
            bookmarkNavigator.InsertText(txtExpensesSec57.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS3b");
            bookmarkNavigator.InsertText(txtUsrIntExp57.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS3c");
            bookmarkNavigator.InsertText(txtIntExp57.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOSDepreciation");
            bookmarkNavigator.InsertText(txtDepreciationSec57.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS3c");
            bookmarkNavigator.InsertText(txtTotalSec57.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS4");
            bookmarkNavigator.InsertText(txtOSDed58.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS5");
            bookmarkNavigator.InsertText(txtOSDed59.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS5a");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            // Totals such as this one are printed as the boxes hold them; nothing in this method
            // adds them up.
            bookmarkNavigator.MoveToBookmark("SchOS6");
            bookmarkNavigator.InsertText(txtIncomeFrmOthSrc.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS7");
            bookmarkNavigator.InsertText(txtOtherIncomeOthSource.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS8a");
            bookmarkNavigator.InsertText(txtReceiptRaceHorse.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS8b");
            bookmarkNavigator.InsertText(txtDeductionSec57RaceHorse.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS8c");
            bookmarkNavigator.InsertText(txtOSDed58RaceHor.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS8d");
            bookmarkNavigator.InsertText(txtOSDed59RaceHor.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS5a");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS8e");
            bookmarkNavigator.InsertText(txtBalanceRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("SchOS9");
            bookmarkNavigator.InsertText(txtOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);

            short sprOSAccru_Sheet1_RowCount;
            // No rows are appended to table 45, so the template must already have a row at index
            // I+3 for every filled grid row.
            sprOSAccru_Sheet1_RowCount = checked((short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1));
            for (I = 0; I <= sprOSAccru_Sheet1_RowCount; I = checked((short)(I + 1)))
            {
                short J;
                J = checked((short)(I + 3));
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[45];
                // Grid columns 1 to 5 go to table columns 4 to 8. Grid column 0 and table columns
                // 0 to 3 are not touched, so whatever the template has in those cells stays.
                table1[J, 4].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                table1[J, 5].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[I, 2].Text).ApplyCharacterFormat(characterformat);
                table1[J, 6].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                table1[J, 7].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[I, 4].Text).ApplyCharacterFormat(characterformat);
                table1[J, 8].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[I, 5].Text).ApplyCharacterFormat(characterformat);
                J = checked((short)(J + 1));
            }
        }
        #endregion

        #region Schedule CYLA,BFLA,CFL

        /// <summary>
        /// Fills tables 47, 48 and 49 of section 0 from three grids, one loop each, and each loop
        /// starts writing at table row 3. The counters are int here, so these loops have no
        /// short-range overflow.
        /// </summary>
        private void WordCYLA_BFLA_CFL(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            int I, J;

            var loopTo = checked(sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= loopTo; I = checked(I + 1))
            {
                J = checked(I + 3);
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[47];
                if (I < checked(sprOS2_Sheet1.NonEmptyRowCount - 1))
                    table1.AddRow();
                // Grid column 0 is not copied. Columns 1 to 4 go to table columns 3 to 6, leaving
                // the first three cells of each row as the template has them.
                table1[J, 3].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                table1[J, 4].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[I, 2].Text).ApplyCharacterFormat(characterformat);
                table1[J, 5].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                table1[J, 6].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[I, 4].Text).ApplyCharacterFormat(characterformat);
                J = checked(J + 1);
            }

            var loopTo1 = checked(sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= loopTo1; I = checked(I + 1))
            {
                J = checked(I + 3);
                // No rows are appended to table 48, so its rows from index 3 down must already
                // cover every filled grid row. Grid columns 1 to 3 go to table columns 4 to 6.
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[48];
                table1[J, 4].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                table1[J, 5].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[I, 2].Text).ApplyCharacterFormat(characterformat);
                table1[J, 6].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                J = checked(J + 1);
            }

            var loopTo2 = checked(sprBfCfLosses_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= loopTo2; I = checked(I + 1))
            {
                J = checked(I + 3);
                Syncfusion.DocIO.DLS.IWTable table1 = document.Sections[0].Tables[49];
                if (I < 8)
                {
                    table1[J, 2].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 3].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 2].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 4].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 5].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 4].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 6].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 5].Text).ApplyCharacterFormat(characterformat);
                    J = checked(J + 1);
                }
                else
                {
                    table1[J, 1].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 1].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 2].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 2].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 3].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 3].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 4].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 4].Text).ApplyCharacterFormat(characterformat);
                    table1[J, 5].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[I, 5].Text).ApplyCharacterFormat(characterformat);
                    J = checked(J + 1);
                }
            }
        }

        #endregion
        /// <summary>
        /// Empty handler; the event runs no code.
        /// </summary>
        private void Label1_Click(object sender, System.EventArgs e)
        {
        }

        /// <summary>
        /// Keeps the two boxes opposite. Exactly "Yes" here sets "No" there; any other text,
        /// including an empty box or "yes", sets "Yes".
        /// </summary>
        private void cboNewTaxRegime_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboOutNewTax.Text = "Yes";
            }
        }

        /// <summary>
        /// Empty handler; a selection change runs no code.
        /// </summary>
        private void cboReturnType_SelectedIndexChanged_1(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// On a forward advance one row is added to the sheet so entry can continue; any other
        /// advance leaves the row count unchanged.
        /// </summary>
        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Recomputes column 5 of every filled row as column 4 minus column 3, clamped at zero, and
        /// rebuilds txtTotalVDA as their sum. With 1000 in column 3 and 1500 in column 4 the row
        /// gets 500; with 2000 and 1500 the difference is -500 and 0 is stored. Val turns empty or
        /// non-numeric cells into 0.
        /// </summary>
        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short J;
            // The box is cleared first because the loop adds to Val of its current text. Val of an
            // empty string is 0, so the sum starts from zero instead of from the previous total.
            txtTotalVDA.Text = "";
            // J is a short, so more than 32768 filled rows make the checked cast throw
            // OverflowException before the loop starts.
            J = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
            for (int I = 0, loopTo = J; I <= loopTo; I = checked(I + 1))
            {
                sprVDA_Sheet1.Cells[I, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[I, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[I, 3].Value);

                // Val of the value just stored is checked, so a negative difference is replaced by
                // the integer 0 before it is added to the total.
                if (Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value) < 0d)
                    sprVDA_Sheet1.Cells[I, 5].Value = 0;
                // Running total: each pass reads the box text back as a number, adds this row's
                // column 5 and stores the result as text. Rows of 500 and 0 leave "500".
                txtTotalVDA.Text = Conversions.ToString(Conversion.Val(txtTotalVDA.Text) + Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value));
            }
        }
    }
}
