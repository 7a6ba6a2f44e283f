/*
 * Fills the Schedule OS and loss set-off parts of a Syncfusion DocIO Word template from this
 * form's text boxes and grid sheets. Both methods get a bookmark navigator, a character format and
 * the document from their caller. Single values are written by moving the navigator to a named
 * bookmark and inserting the box text there. Grid rows are written cell by cell into tables found
 * by their fixed position among the tables of the document's first section. Some of those tables
 * grow with AddRow as rows are written; others must already hold enough rows in the template.
 * Every inserted run gets the same character format, so the caller sets the look of all filled-in
 * values.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;


namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Writes the Schedule OS values in template order: single figures at their bookmarks
        /// first, then the rows of the 89A, other-income, special-income, deduction and accrual
        /// sheets. Most boxes are inserted as typed. Some first pass through Conversion.Val, which
        /// keeps only the leading number, so a blank box prints 0 and "12abc" prints 12; a blank
        /// box copied raw prints nothing.
        /// </summary>
        private void WordOS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            //'Schedule OS
            //'OS
            bookmarkNavigator.MoveToBookmark("SchOS1a");
            // Every value follows the same two steps. MoveToBookmark places the navigator at the
            // named bookmark, and InsertText puts the text there and returns the inserted run, so
            // the shared character format applies to just that text.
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
            // Conversion.Val returns a Double and stops at the first character it cannot read as
            // part of a number, so "1,500" becomes 1. Convert.ToString then prints that Double
            // with the current culture's number format.
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSTaxRefund.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b4");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSPassInc.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b5");
            bookmarkNavigator.InsertText(txtIntrstSec10XIFirstProviso.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b6");
            bookmarkNavigator.InsertText(txtIntrstSec10XISecondProviso.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b7");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b8");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtIntrstSec10XIISecondProviso.Text))).ApplyCharacterFormat(characterformat);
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

            // Scans every non-empty row of the 89A sheet, where column 0 holds the country text
            // and column 1 the amount. With an empty sheet the upper bound is -1, so the loop
            // never runs and the three country bookmarks stay blank.
            for (short i = 0, loopTo = (short)(sprOS89A_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                // The comparison is exact and case-sensitive against the full code-and-name text,
                // so a row for any other country writes nothing. Two rows with the same country
                // both insert at that country's one bookmark.
                if (sprOS89A_Sheet1.Cells[i, 0].Text == "US-United States")
                {
                    bookmarkNavigator.MoveToBookmark("OSUSA89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if (sprOS89A_Sheet1.Cells[i, 0].Text == "UK-United Kingdom")
                {
                    bookmarkNavigator.MoveToBookmark("OSUK89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if (sprOS89A_Sheet1.Cells[i, 0].Text == "CA-Canada")
                {
                    bookmarkNavigator.MoveToBookmark("OSCanada89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
            }

            // These three values come straight from their boxes, so a blank box leaves its
            // bookmark empty instead of printing 0.
            bookmarkNavigator.MoveToBookmark("SalOthNotified89A");
            bookmarkNavigator.InsertText(txtOSOthNotified89A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("schOS89AClaim");
            bookmarkNavigator.InsertText(txtIncomeNotifiedPrYr89AOS.Text).ApplyCharacterFormat(characterformat);

            bookmarkNavigator.MoveToBookmark("schOS562Xii");
            bookmarkNavigator.InsertText(txtSec562XII.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("schOS562Xiii");
            bookmarkNavigator.InsertText(txtSec562XIII.Text).ApplyCharacterFormat(characterformat);



            //Other Sources other than Above Lottery
            bookmarkNavigator.MoveToBookmark("SchOS1eTot");
            // The total of other income goes to its bookmark first; the itemised rows follow in
            // table 39.
            bookmarkNavigator.InsertText(txtOSOthers.Text).ApplyCharacterFormat(characterformat);
            // Each sheet row i lands in table row i + 1, below one untouched header row. Column 0
            // gets a running serial number starting at 1, and sheet columns 0 and 1 go to table
            // columns 1 and 2.
            for (short i = 0, loopTo1 = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
            {
                int k;
                k = (short)(i + 1);
                // The table is picked by position, so adding or removing an earlier table in the
                // template's first section changes which table receives these rows.
                Syncfusion.DocIO.DLS.IWTable tblOSOtherOth = document.Sections[0].Tables[39];
                // The template holds one empty data row, and a row is appended for every sheet row
                // except the last, so n sheet rows end up as n filled data rows. With three rows:
                // i = 0 appends row 2 and fills row 1, i = 1 appends row 3 and fills row 2, and i
                // = 2 appends nothing and fills row 3.
                if (i < sprOSOther_Sheet1.NonEmptyRowCount - 1)
                {

                    // AddRow(true, true) copies the last row's formatting and creates its cells.
                    // That is why the casts below always find a text body to add a paragraph to.
                    tblOSOtherOth.AddRow(true, true);

                }
                ((Syncfusion.DocIO.DLS.WTextBody)tblOSOtherOth[(short)k, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblOSOtherOth[(short)k, 1]).AddParagraph().AppendText(sprOSOther_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblOSOtherOth[(short)k, 2]).AddParagraph().AppendText(sprOSOther_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                k = (short)(k + 1);
            }



            //SPECIAL INCOME
            // OS 2a Total SI
            //Schedule SI
            bookmarkNavigator.MoveToBookmark("SchOS2");
            // From here to Sch2cTaxben every figure passes through Val, so each prints 0 when its
            // box is blank or starts with no digits.
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSTotSI.Text))).ApplyCharacterFormat(characterformat);


            //'OS 2a
            bookmarkNavigator.MoveToBookmark("SchOS2a");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtWinningFromLotteries.Text))).ApplyCharacterFormat(characterformat);

            //online games
            bookmarkNavigator.MoveToBookmark("schOS115BBJ");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtWinningonlinegame.Text))).ApplyCharacterFormat(characterformat);

            //'OS 2b
            bookmarkNavigator.MoveToBookmark("SchOS2b");
            // The 115BBE total is written before its six parts, SchOS2b1 to SchOS2b6. Each part is
            // read separately from its own box, so the printed total is whatever its box holds,
            // not a sum made here.
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSTot115BBE.Text))).ApplyCharacterFormat(characterformat);




            bookmarkNavigator.MoveToBookmark("SchOS2b1");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS68.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2b2");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS69.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2b3");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS69A.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2b4");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS69B.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2b5");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS69C.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2b6");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOS69D.Text))).ApplyCharacterFormat(characterformat);

            //'OS 2c
            bookmarkNavigator.MoveToBookmark("Sch2cAsYr");
            // The assessment year, income and tax for this item also go through Val. A year typed
            // with a separator, such as "2023-24", prints only the digits before the dash.
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSPFAY.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch2cIncBen");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSPFIncome.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch2cTaxben");
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtOSPFTax.Text))).ApplyCharacterFormat(characterformat);




            //'OS 2b PTI
            bookmarkNavigator.MoveToBookmark("Sch2DTot");
            // The special-rate total is written to its bookmark before the detail rows of tables
            // 41 and 42 are filled.
            bookmarkNavigator.InsertText(Convert.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text))).ApplyCharacterFormat(characterformat);
            Syncfusion.DocIO.DLS.IWTable tblSch_2D = document.Sections[0].Tables[41];
            // Uses the same grow-and-fill pattern as table 39, but data starts at table row 2,
            // leaving rows 0 and 1 as in the template. Sheet row 0 goes to row 2, sheet row 1 to
            // row 3, and so on.
            for (short i = 0, loopTo2 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i++)
            {
                int k;
                k = (short)(i + 2);
                if (i < sprOSSI_Sheet1.NonEmptyRowCount - 1)
                {

                    tblSch_2D.AddRow(true, true);

                }
                //'Use the AddParagraph method to add text to each cell in last row.
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2D[(short)k, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2D[(short)k, 1]).AddParagraph().AppendText(sprOSSI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2D[(short)k, 2]).AddParagraph().AppendText(sprOSSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                k = (short)(k + 1);
            }
            //'schedule PTI
            Syncfusion.DocIO.DLS.IWTable tblSch_2d = document.Sections[0].Tables[42];
            // Repeats the table 41 pattern for table 42: the first data row is 2, a row is
            // appended for all but the last sheet row, and the same three columns are filled.
            for (short i = 0, loopTo3 = (short)(sprOSPTISI_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i++)
            {
                int k;
                k = (short)(i + 2);
                if (i < sprOSPTISI_Sheet1.NonEmptyRowCount - 1)
                {

                    tblSch_2d.AddRow(true, true);

                }
                //'Use the AddParagraph method to add text to each cell in last row.
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2d[(short)k, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2d[(short)k, 1]).AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblSch_2d[(short)k, 2]).AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                k = (short)(k + 1);
            }

            // This value is inserted raw, so an empty box leaves the bookmark empty.
            bookmarkNavigator.MoveToBookmark("Sch2f");
            bookmarkNavigator.InsertText(txtOS_SI_PassIncome.Text).ApplyCharacterFormat(characterformat);



            //'OS3
            //Deductions and Disallowances 
            Syncfusion.DocIO.DLS.IWTable tblsch3 = document.Sections[0].Tables[43];
            // Deduction rows go to table 43 from row 3, leaving rows 0 to 2 untouched. Sheet
            // columns 2 and 3 are joined with a space into table column 3, and every other sheet
            // column from 4 to 9 keeps its own index.
            for (short i = 0, loopTo4 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1); i <= loopTo4; i++)
            {
                int k;
                k = (short)(i + 3);
                // The growth rule matches the tables above: one row is appended per sheet row
                // except the last, so the template's single data row plus the appended rows give
                // one row per sheet row.
                if (i < sprOS2_Sheet1.NonEmptyRowCount - 1)
                {

                    //'Add an empty row if you need
                    tblsch3.AddRow(true, true);

                }
                //'Use the AddParagraph method to add text to each cell in last row.
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 0]).AddParagraph().AppendText(Convert.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 1]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 2]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 3]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 2].Text + " " + sprOS2_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 4]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 5]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 6]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 7]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 8]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch3[(short)k, 9]).AddParagraph().AppendText(sprOS2_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                k = (short)(k + 1);
            }

            // The section 57 figures are copied raw, not through Val, so each blank box leaves its
            // bookmark empty.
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

            // The 58 and 59 deduction figures go to SchOS4 and SchOS5 as typed.
            bookmarkNavigator.MoveToBookmark("SchOS4");
            bookmarkNavigator.InsertText(txtOSDed58.Text).ApplyCharacterFormat(characterformat);

            //'OS5
            bookmarkNavigator.MoveToBookmark("SchOS5");
            bookmarkNavigator.InsertText(txtOSDed59.Text).ApplyCharacterFormat(characterformat);

            //'OS5a
            bookmarkNavigator.MoveToBookmark("SchOS5a");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            //'OS6

            bookmarkNavigator.MoveToBookmark("SchOS6");
            bookmarkNavigator.InsertText(txtIncomeFrmOthSrc.Text).ApplyCharacterFormat(characterformat);


            //'OS7
            bookmarkNavigator.MoveToBookmark("SchOS7");
            // The race-horse figures from SchOS8a to SchOS8e are written in the order of the
            // template's lines, each straight from its own box.
            bookmarkNavigator.InsertText(txtOtherIncomeOthSource.Text).ApplyCharacterFormat(characterformat);
            //'OS8a
            bookmarkNavigator.MoveToBookmark("SchOS8a");
            bookmarkNavigator.InsertText(txtReceiptRaceHorse.Text).ApplyCharacterFormat(characterformat);
            //'OS8b
            bookmarkNavigator.MoveToBookmark("SchOS8b");
            bookmarkNavigator.InsertText(txtDeductionSec57RaceHorse.Text).ApplyCharacterFormat(characterformat);

            //'OS8c
            bookmarkNavigator.MoveToBookmark("SchOS8c");
            bookmarkNavigator.InsertText(txtOSDed58RaceHor.Text).ApplyCharacterFormat(characterformat);
            //'OS8d
            bookmarkNavigator.MoveToBookmark("SchOS8d");
            bookmarkNavigator.InsertText(txtOSDed59RaceHor.Text).ApplyCharacterFormat(characterformat);
            //'OS5a
            bookmarkNavigator.MoveToBookmark("SchOS5a");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            //'OS8e
            bookmarkNavigator.MoveToBookmark("SchOS8e");
            bookmarkNavigator.InsertText(txtBalanceRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);

            //9
            bookmarkNavigator.MoveToBookmark("SchOS9");
            bookmarkNavigator.InsertText(txtOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);
            // Accrual rows fill table 45 from row 3 and never append rows, so the template must
            // already contain a row for each sheet row. Sheet column 0 is not copied; sheet
            // columns 1 to 5 go to table columns 4 to 8, and table columns 0 to 3 keep their
            // template text.
            for (short i = 0, loopTo5 = (short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1); i <= loopTo5; i++)
            {
                // The table is looked up by position on every pass. Each lookup returns the same
                // table, because nothing in this loop adds or removes tables.
                Syncfusion.DocIO.DLS.IWTable tblAccruSchedule4 = document.Sections[0].Tables[45];
                int k;
                k = (short)(i + 3);
                //'Use the AddParagraph method to add text to each cell in last row.
                ((Syncfusion.DocIO.DLS.WTextBody)tblAccruSchedule4[(short)k, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblAccruSchedule4[(short)k, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblAccruSchedule4[(short)k, 6]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblAccruSchedule4[(short)k, 7]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblAccruSchedule4[(short)k, 8]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                k = (short)(k + 1);
            }
        }


        /// <summary>
        /// Fills three loss tables from three sheets: the current-year set-off sheet into table 47,
        /// the brought-forward set-off sheet into table 48, and the brought-forward and
        /// carried-forward sheet into table 49. Each starts at table row 3, so the first three rows
        /// of every table stay as in the template. Sheet column 0 is never copied.
        /// </summary>
        private void WordCYLA_BFLA_CFL(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // Sheet columns 1 to 4 go to table columns 3 to 6, leaving table columns 0 to 2 with
            // the template's text. Each sheet row i fills table row i + 3.
            for (int i = 0, loopTo = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                int k;
                k = i + 3;
                // Table 47 is found by its position in the first section, like the other tables.
                Syncfusion.DocIO.DLS.IWTable tblsch5CYLA = document.Sections[0].Tables[47];
                if (i < sprOS2_Sheet1.NonEmptyRowCount - 1)
                {

                    tblsch5CYLA.AddRow(true, true);

                }
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch5CYLA[k, 3]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);

                ((Syncfusion.DocIO.DLS.WTextBody)tblsch5CYLA[k, 4]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch5CYLA[k, 5]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch5CYLA[k, 6]).AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                k = k + 1;
            }

            // No rows are appended for table 48, so the template must already hold a row for each
            // sheet row. Sheet columns 1 to 3 go to table columns 4 to 6, starting at table row 3.
            for (int i = 0, loopTo1 = sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1; i <= loopTo1; i++)
            {
                int k;
                k = i + 3;
                Syncfusion.DocIO.DLS.IWTable tblsch6BFL = document.Sections[0].Tables[48];
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch6BFL[k, 4]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);

                ((Syncfusion.DocIO.DLS.WTextBody)tblsch6BFL[k, 5]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((Syncfusion.DocIO.DLS.WTextBody)tblsch6BFL[k, 6]).AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                k = k + 1;
            }

            // Table 49 also gets no new rows. Its template rows from index 3 on must exist for
            // every sheet row, and their column layout changes part way down, as the branch below
            // shows.
            for (int i = 0, loopTo2 = sprBfCfLosses_Sheet1.NonEmptyRowCount - 1; i <= loopTo2; i++)
            {
                int k;
                k = i + 3;
                Syncfusion.DocIO.DLS.IWTable tblsch6CFL = document.Sections[0].Tables[49];
                // The first eight sheet rows (indices 0 to 7) fill table columns 2 to 6, and later
                // rows fill columns 1 to 5. So from table row 11 on, the template's rows must
                // start one column further left. For example, i = 7 fills row 10 from column 2,
                // and i = 8 fills row 11 from column 1.
                if (i < 8)
                {
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 2]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 3]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 4]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 5]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 6]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    k = k + 1;
                }
                else
                {
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 1]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 2]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 3]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 4]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((Syncfusion.DocIO.DLS.WTextBody)tblsch6CFL[k, 5]).AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                    k = k + 1;
                }
            }
        }

    }
}
