/*
 * Copies an income schedule and loss set-off figures from this form's text boxes and spreadsheet
 * grids into a Word document through the Syncfusion DocIO object model. Scalar values go to named
 * bookmarks: the shared navigator is moved to a bookmark, and the text is inserted there and given
 * the shared character format. Grid rows go into tables that are found by fixed index in the
 * document's first section. Because of this, the template must have those bookmarks and tables at
 * those positions. Both methods take the same navigator, format and document, so they can fill one
 * document one after another.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Windows.Forms;
using System.Xml.XPath;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Fills the other-sources schedule part of the document. Bookmark values are written in
        /// the order they appear below. The method also fills the tables at indexes 39, 41, 42, 43
        /// and 45 of section 0 from five grids. The three parameters are passed by reference but
        /// never reassigned here, so the caller's objects are the ones that change.
        /// </summary>
        private void WordOS(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            // One loop counter is shared by every grid loop below, and each loop resets it to 0
            // before it starts.
            int i;
            // Most text boxes are copied as typed, with no parsing, so an empty box inserts empty
            // text at its bookmark.
            bookmarkNavigator.MoveToBookmark("SchOS1a");
            bookmarkNavigator.InsertText(txtDividendsIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1ai");
            bookmarkNavigator.InsertText(txtDividendOthThan22e.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1aii");
            bookmarkNavigator.InsertText(txtDividend22e.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1aiii");
            bookmarkNavigator.InsertText(txtDividend22f.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b");
            bookmarkNavigator.InsertText(txtInterestIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b1");
            bookmarkNavigator.InsertText(txtOSbnksaving.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b2");
            bookmarkNavigator.InsertText(txtOSTermDeposit.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS1b3");
            // Some fields go through Val and back to a string, so the document gets a number
            // rather than the raw text. Val reads only the leading numeric part, so "12abc"
            // becomes "12", and empty or non-numeric text becomes "0".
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
            // This is the index of the last non-empty grid row, cast to short in a checked
            // context. If the grid is empty, the value is -1 and the loop body never runs. A count
            // above the short range throws OverflowException instead of wrapping.
            short last89ARow = checked((short)(this.sprOS89A_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= last89ARow)
            {
                // This is a binary, case-sensitive comparison against the exact label in column 0.
                // A row matches only if its text is exactly this label. The amount in column 1
                // then goes to the bookmark for that country. Rows with any other label are
                // skipped.
                if (Operators.CompareString(this.sprOS89A_Sheet1.Cells[i, 0].Text, "US-United States", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSUSA89A");
                    bookmarkNavigator.InsertText(this.sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if (Operators.CompareString(this.sprOS89A_Sheet1.Cells[i, 0].Text, "UK-United Kingdom", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSUK89A");
                    bookmarkNavigator.InsertText(this.sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if (Operators.CompareString(this.sprOS89A_Sheet1.Cells[i, 0].Text, "CA-Canada", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OSCanada89A");
                    bookmarkNavigator.InsertText(this.sprOS89A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                }
                i = checked(i + 1);
            }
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
            // The free-form list of other incomes goes into table 39, one table row per non-empty
            // grid row.
            short lastOtherRow = checked((short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastOtherRow)
            {
                // The table row is one ahead of the grid row, so the table's first row is left for
                // a header. Grid row 0 lands in table row 1.
                short otherRow = checked((short)(i + 1));
                // The table is looked up by its fixed position among all tables in section 0.
                // Adding or removing a table earlier in the template would send this data to a
                // different table.
                IWTable otherTable = document.Sections[0].Tables[39];
                // The table must already hold one data row. Every pass except the last appends a
                // row so the next pass has a cell to write into. Example: with 3 grid rows, the
                // last index is 2. Rows are appended when i is 0 and 1, which gives table rows 1,
                // 2 and 3 for grid rows 0, 1 and 2.
                if (i < checked(this.sprOSOther_Sheet1.NonEmptyRowCount - 1))
                {
                    otherTable.AddRow(true, true);
                }
                ((WTextBody)otherTable[(int)otherRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)otherTable[(int)otherRow, 1]).AddParagraph().AppendText(this.sprOSOther_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)otherTable[(int)otherRow, 2]).AddParagraph().AppendText(this.sprOSOther_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("SchOS2");
            // The special-rate total and the lottery and online-game figures below are normalised
            // through Val in the same way as the earlier numeric fields.
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtOSTotSI.Text))).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchOS2a");
            bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text))).ApplyCharacterFormat(characterformat);
            // This row index is shared by the table loops that follow. Each loop sets it before
            // use.
            short tableRow;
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
            // Table 41 uses the same append-as-you-go pattern with three columns: a 1-based serial
            // number, then grid columns 0 and 1.
            short lastSIRow = checked((short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastSIRow)
            {
                // Here the offset is two, so the first two table rows stay untouched. For example,
                // grid row 0 goes to table row 2 and grid row 4 goes to table row 6.
                tableRow = checked((short)(i + 2));
                IWTable siTable = document.Sections[0].Tables[41];
                if (i < checked(this.sprOSSI_Sheet1.NonEmptyRowCount - 1))
                {
                    siTable.AddRow(true, true);
                }
                ((WTextBody)siTable[(int)tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)siTable[(int)tableRow, 1]).AddParagraph().AppendText(this.sprOSSI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)siTable[(int)tableRow, 2]).AddParagraph().AppendText(this.sprOSSI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            // Table 42 is filled exactly like table 41, from a different grid.
            short lastPTISIRow = checked((short)(this.sprOSPTISI_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastPTISIRow)
            {
                tableRow = checked((short)(i + 2));
                IWTable ptisiTable = document.Sections[0].Tables[42];
                if (i < checked(this.sprOSPTISI_Sheet1.NonEmptyRowCount - 1))
                {
                    ptisiTable.AddRow(true, true);
                }
                ((WTextBody)ptisiTable[(int)tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)ptisiTable[(int)tableRow, 1]).AddParagraph().AppendText(this.sprOSPTISI_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)ptisiTable[(int)tableRow, 2]).AddParagraph().AppendText(this.sprOSPTISI_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch2f");
            bookmarkNavigator.InsertText(this.txtOS_SI_PassIncome.Text).ApplyCharacterFormat(characterformat);
            // Table 43 takes the ten-column grid, and its rows start after three leading rows.
            short lastOS2Row = checked((short)(this.sprOS2_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastOS2Row)
            {
                // Grid row i maps to table row i + 3. Table column 3 joins grid columns 2 and 3
                // with a space. Every other grid column k goes to table column k, so grid column 3
                // has no cell of its own.
                tableRow = checked((short)(i + 3));
                IWTable os2Table = document.Sections[0].Tables[43];
                if (i < checked(this.sprOS2_Sheet1.NonEmptyRowCount - 1))
                {
                    os2Table.AddRow(true, true);
                }
                ((WTextBody)os2Table[(int)tableRow, 0]).AddParagraph().AppendText(checked(i + 1).ToString()).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 1]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 2]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 3]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 2].Text + " " + this.sprOS2_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 4]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 5]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 6]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 7]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 8]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)os2Table[(int)tableRow, 9]).AddParagraph().AppendText(this.sprOS2_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            // The deduction and race-horse figures below are copied as text with no numeric
            // conversion.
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
            // The accrual grid fills table 45 from its fourth row onward. Grid columns 1 to 5 go
            // to table columns 4 to 8, and grid column 0 is not written.
            short lastAccrualRow = checked((short)(this.sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastAccrualRow)
            {
                tableRow = checked((short)(i + 3));
                // This loop never appends rows, so the template must already have a row for every
                // non-empty grid row. For example, 5 grid rows need table rows 3 to 7 to exist.
                IWTable accrualTable = document.Sections[0].Tables[45];
                ((WTextBody)accrualTable[(int)tableRow, 4]).AddParagraph().AppendText(this.sprOSAccruDtls_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)accrualTable[(int)tableRow, 5]).AddParagraph().AppendText(this.sprOSAccruDtls_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)accrualTable[(int)tableRow, 6]).AddParagraph().AppendText(this.sprOSAccruDtls_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)accrualTable[(int)tableRow, 7]).AddParagraph().AppendText(this.sprOSAccruDtls_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)accrualTable[(int)tableRow, 8]).AddParagraph().AppendText(this.sprOSAccruDtls_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
        }

        /// <summary>
        /// Fills the three loss tables at indexes 47, 48 and 49 of section 0 from three grids. Each
        /// grid row starts at table row 3. Unlike the method above, it touches no bookmarks. The
        /// navigator is taken only so both methods can be called with the same arguments.
        /// </summary>
        private void WordCYLA_BFLA_CFL(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int i;
            int tableRow;
            // Plain int arithmetic is used here, so there is no narrowing cast to short. An empty
            // grid again gives -1 and skips the loop.
            int lastSetoffRow = checked(this.sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= lastSetoffRow)
            {
                // Grid row i goes to table row i + 3. Grid columns 1 to 4 fill table columns 3 to
                // 6, and the first three table columns are left as the template has them.
                tableRow = checked(i + 3);
                IWTable setoffTable = document.Sections[0].Tables[47];
                if (i < checked(this.sprOS2_Sheet1.NonEmptyRowCount - 1))
                {
                    setoffTable.AddRow(true, true);
                }
                ((WTextBody)setoffTable[tableRow, 3]).AddParagraph().AppendText(this.sprCurrYearSetoff_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)setoffTable[tableRow, 4]).AddParagraph().AppendText(this.sprCurrYearSetoff_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)setoffTable[tableRow, 5]).AddParagraph().AppendText(this.sprCurrYearSetoff_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)setoffTable[tableRow, 6]).AddParagraph().AppendText(this.sprCurrYearSetoff_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            // Brought-forward set-off rows go to table 48 with no appended rows, so the template
            // must already contain every row written. Grid columns 1 to 3 go to table columns 4 to
            // 6.
            int lastBfSetoffRow = checked(this.sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= lastBfSetoffRow)
            {
                tableRow = checked(i + 3);
                IWTable bfSetoffTable = document.Sections[0].Tables[48];
                ((WTextBody)bfSetoffTable[tableRow, 4]).AddParagraph().AppendText(this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)bfSetoffTable[tableRow, 5]).AddParagraph().AppendText(this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                ((WTextBody)bfSetoffTable[tableRow, 6]).AddParagraph().AppendText(this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                i = checked(i + 1);
            }
            // The carried-forward grid is written into table 49 without appending rows, starting
            // at table row 3.
            int lastCfRow = checked(this.sprBfCfLosses_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= lastCfRow)
            {
                tableRow = checked(i + 3);
                IWTable cfTable = document.Sections[0].Tables[49];
                // For the first eight grid rows, columns 1 to 5 land in table columns 2 to 6. From
                // the ninth row on, the same grid columns land one column to the left, in columns
                // 1 to 5. For example, grid row 8 writes to table row 11, columns 1 to 5.
                if (i < 8)
                {
                    ((WTextBody)cfTable[tableRow, 2]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 3]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 4]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 5]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 6]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    ((WTextBody)cfTable[tableRow, 1]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 2]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 3]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 4]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)cfTable[tableRow, 5]).AddParagraph().AppendText(this.sprBfCfLosses_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                }
                i = checked(i + 1);
            }
        }
    }
}
