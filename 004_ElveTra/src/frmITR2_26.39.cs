/*
 * Fills a Word template's salary and house-property schedules from the form's spreadsheet sheets
 * and text boxes. WordSalary_HP writes into three tables of the document's first section, picked
 * by position (index 5 for employers, 7 for other allowances, 10 for properties). It grows each
 * table with AddRow just ahead of the writes, so the row index it writes to already exists.
 * Summary totals from text boxes go into named bookmarks through the navigator the caller
 * supplies. Label cells get characterformatnonbold and entered values get characterformat; both
 * formats come from the caller along with the open document.
 */
using System;
using Syncfusion.DocIO.DLS;
using System.Linq;
using System.Windows.Forms;
using Syncfusion.DocIO;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Expects a document whose first section has at least eleven tables in the template's
        /// order, with four columns in the tables written here, and the bookmarks named below.
        /// Table indexes are positional, so adding or removing a table earlier in the template
        /// moves every target. None of the ref parameters is reassigned; they are only used to
        /// reach the document, the navigator and the two formats. The counter i is reset before
        /// each of the three loops.
        /// </summary>
        private void WordSalary_HP(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformatnonbold)
        {
            // i starts at 0 and is not changed on the placeholder path, so the heading written
            // there reads "Salary1". The variable row is the table row where the next salary block
            // begins.
            int i = 0, r, row;
            row = 0;
            // With at least one employer row in the salary sheet, one filled block is written per
            // row. With none, a single block of labels with empty values is written instead, so
            // the schedule still shows its layout.
            if (sprSalary_Sheet1.NonEmptyRowCount > 0)
            {
                Syncfusion.DocIO.DLS.IWTable salaryTable;
                // The loop runs over sheet rows 0 to NonEmptyRowCount - 1, and each sheet row
                // becomes one block of table rows.
                int loopTo = checked(sprSalary_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                for (; i <= loopTo; i++)
                {
                    // r fixes the block's first table row for the writes below. Sheet row i lands
                    // at table row 11 * i. For example, the third employer (i = 2) starts at row
                    // 22.
                    r = row;
                    salaryTable = document.Sections[0].Tables[5];
                    // The heading goes into row r. For the first block that is row 0, which must
                    // already be in the template. For later blocks it is the spare row appended at
                    // the end of the previous block.
                    salaryTable[r, 0].AddParagraph().AppendText("Salary" + (i + 1).ToString()).ApplyCharacterFormat(characterformat);
                    // AddRow(true, true) appends a row that copies the last row's formatting and
                    // fills in its cells. This creates row r + 1 before it is written, and every
                    // later AddRow in the block plays the same part for the next offset.
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 1), 0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                    // Employer name comes from sheet column 0 and TAN from column 1.
                    salaryTable[System.Convert.ToInt32(r + 1), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    salaryTable[System.Convert.ToInt32(r + 1), 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 1), 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 2), 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                    // The sheet's column order differs from the document's. Address is read from
                    // column 14, and nature of employment from column 13, which is written beside
                    // it.
                    salaryTable[System.Convert.ToInt32(r + 2), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    salaryTable[System.Convert.ToInt32(r + 2), 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 2), 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 3), 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 3), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    salaryTable[System.Convert.ToInt32(r + 3), 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                    // Town, state and PIN come from columns 15, 16 and 17. State and PIN are
                    // joined with " , ", so cells "S" and "123" print as "S , 123".
                    salaryTable[System.Convert.ToInt32(r + 3), 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 16].Text + " , " + sprSalary_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 4), 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                    // Gross salary is read from column 12, which comes after the detailed items in
                    // the sheet but is printed before them.
                    salaryTable[System.Convert.ToInt32(r + 4), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 5), 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    // The section 17 and retirement-benefit rows read sheet columns 2, 4, 6, 8, 10
                    // and 11 in turn. Only the first (label) and second (value) cells of these
                    // rows are written.
                    salaryTable[System.Convert.ToInt32(r + 5), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 6), 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 6), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 7), 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 7), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 8), 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 8), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 9), 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 9), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    salaryTable.AddRow(true, true);
                    salaryTable[System.Convert.ToInt32(r + 10), 0].AddParagraph().AppendText("Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year.)").ApplyCharacterFormat(characterformatnonbold);
                    salaryTable[System.Convert.ToInt32(r + 10), 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    // This is the eleventh AddRow of the block. It creates row r + 11, which stays
                    // empty until the next employer's heading is written into it. After the last
                    // employer it remains as an empty trailing row.
                    salaryTable.AddRow(true, true);
                    // The next block starts right after the ten detail rows. With three employers,
                    // blocks begin at rows 0, 11 and 22, and the table ends with row 33 empty.
                    row = System.Convert.ToInt32(r + 11);
                }
            }
            else
            {
                // This is the placeholder path. It writes the same labels as a filled block, but
                // every value cell gets an empty string.
                Syncfusion.DocIO.DLS.IWTable salaryTable = document.Sections[0].Tables[5];
                r = row;
                // row is still 0 here, so the placeholder occupies the template's first row and
                // the rows appended after it.
                salaryTable[System.Convert.ToInt32(r), 0].AddParagraph().AppendText("Salary" + (i + 1).ToString()).ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 1), 0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 1), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable[System.Convert.ToInt32(r + 1), 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 1), 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 2), 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 2), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable[System.Convert.ToInt32(r + 2), 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 2), 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 3), 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 3), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable[System.Convert.ToInt32(r + 3), 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 3), 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 4), 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 4), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 5), 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 5), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 6), 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 6), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 7), 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 7), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 8), 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 8), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                // The placeholder uses nine AddRow calls and writes rows r to r + 9. It ends on
                // the second retirement-benefit row and does not append a spare row after it.
                salaryTable.AddRow(true, true);
                salaryTable[System.Convert.ToInt32(r + 9), 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                salaryTable[System.Convert.ToInt32(r + 9), 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
            }
            // Other allowances go one per table row. With an empty sheet, loopTo1 is -1, the loop
            // does not run and table 7 keeps its template rows.
            int loopTo1 = checked(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            for (; i <= loopTo1; i++)
            {
                // Table row 0 is never written here. Sheet row i is written to table row i + 1, so
                // the template must already contain rows 0 and 1.
                row = System.Convert.ToInt32(i + 1);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[7];
                // A row is appended only when another sheet row follows. With three sheet rows,
                // iterations 0 and 1 add rows 2 and 3 and iteration 2 adds nothing. Rows 1 to 3
                // end up filled, with no spare row left at the end.
                if (i < checked(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }

                // The serial number equals the table row, starting at 1.
                table[row, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);

                // Table column 1 takes sheet column 0.
                table[row, 1].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);

                // Columns are swapped between sheet and document. Table column 2 takes sheet
                // column 2, and table column 3 (below) takes sheet column 1.
                table[row, 2].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);

                table[row, 3].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }

            // MoveToBookmark places the navigator at the bookmark, and InsertText inserts the text
            // there and returns the inserted range so the format can be applied. Each move must
            // stay directly before its insert; otherwise the text would land at the previously
            // selected bookmark. These salary totals are copied from the text boxes as displayed,
            // with no recalculation here.
            bookmarkNavigator.MoveToBookmark("SchSal3");
            bookmarkNavigator.InsertText(txtTotalOtherAllowance.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Ded89Aiia");
            bookmarkNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SalGrs");
            bookmarkNavigator.InsertText(txtTotalGrossSalary.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal4");
            bookmarkNavigator.InsertText(txtNetSalary.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5");
            bookmarkNavigator.InsertText(txtDeductionUS16.Text).ApplyCharacterFormat(characterformat);
            // The three SchSal5 sub-bookmarks take the three section 16 component text boxes,
            // after SchSal5 has taken their total.
            bookmarkNavigator.MoveToBookmark("SchSal5a");
            bookmarkNavigator.InsertText(txtSal16ia.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5b");
            bookmarkNavigator.InsertText(txtSal16ii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5c");
            bookmarkNavigator.InsertText(txtSal16iii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal6");
            bookmarkNavigator.InsertText(txtSalaryIncome.Text).ApplyCharacterFormat(characterformat);
            //house property
            double AV, AV1;
            // AV is the table row where the current property's block begins, accumulated over
            // earlier blocks. AV1 holds the row count of the most recently written block.
            AV = 0.0d;
            AV1 = 0.0d;
            string Startrow;
            // Startrow is the row offset inside the current block, kept as a numeric string.
            // Conversion.Val(0).ToString() gives "0". Each step parses it with Conversion.Val,
            // adds 1.0 and stores the result back as text. Every cell address is Round(AV +
            // offset) converted to int.
            Startrow = Conversion.Val(0).ToString();

            // Properties are the sheet's columns, starting from column 1. Column 0 is never read
            // as a property, and with one column or fewer the loop does not run.
            int loopTo2 = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            i = 1;
            for (; i <= loopTo2; i++)
            {
                // A column counts as a property only when its row 0 (the address) has text. Empty
                // columns are skipped without moving AV, so no blank block is left for them.
                if (!string.IsNullOrEmpty(sprHouseProperty_Sheet1.Cells[0, i].Text))
                {
                    // This adds the size of the previous block to the running offset. If blocks of
                    // 18 and 20 rows were written before, AV becomes 38 here. For the first
                    // property, both values are 0.
                    AV = AV + AV1;

                    // The offset restarts at 0 for each property, so all writes below are relative
                    // to AV.
                    Startrow = Conversion.Val(0).ToString();


                    Syncfusion.DocIO.DLS.IWTable housepropTable = document.Sections[0].Tables[10];
                    // The heading number is the sheet column index, not a running count.
                    // Properties in columns 1 and 3, with column 2 empty, are headed "Property 1"
                    // and "Property 3". The row written is either template row 0 or the spare row
                    // left by the previous block.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Property " + i.ToString()).ApplyCharacterFormat(characterformat);

                    // Advancing the offset is always paired with an AddRow. This keeps the row at
                    // AV + Startrow present in the table before any cell in it is written.
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    // The label text is the same for every property; only the heading row carries
                    // the column number.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterformat);


                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterformat);

                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    // State and PIN come from sheet rows 2 and 3, joined by a bare comma.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                    // Cell row 4 holds the co-owned flag as an object. It is compared to "True"
                    // with Visual Basic object comparison, where false selects a binary rather
                    // than a text comparison. Only an equal comparison prints "Yes"; any other
                    // value prints "No".
                    if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, i].Value, "True", false))
                    {
                        housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    }

                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);
                    // This header row introduces the co-owner rows that follow, which reuse the
                    // same four columns.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();

                    housepropTable.AddRow(true, true);
                    int loopTo3 = checked(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                    for (r = 0; r <= loopTo3; r++)
                    {
                        if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[r, 0].Text) == i)
                        {
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[r, 3].Text).ApplyCharacterFormat(characterformat);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[r, 4].Text).ApplyCharacterFormat(characterformat);
                            Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();

                            housepropTable.AddRow(true, true);
                        }
                    }

                    // After the co-owner loop the offset points at an appended empty row.
                    // Advancing again leaves exactly one blank row between the co-owner list and
                    // "Type of Property". With no co-owners, that blank row sits directly under
                    // the header.
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    // Tenants are matched to the property the same way as co-owners, using column
                    // 0 against i. Each match writes a label/value pair for name and PAN on one
                    // row. No blank row is left after the tenants.
                    int loopTo4 = checked(sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                    for (r = 0; r <= loopTo4; r++)
                    {
                        if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[r, 0].Text) == i)
                        {
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[r, 1].Text).ApplyCharacterFormat(characterformat);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                            housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[r, 2].Text).ApplyCharacterFormat(characterformat);
                            Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                            housepropTable.AddRow(true, true);
                        }
                    }

                    // The fixed figures run from sheet row 9 to row 23 of this property's column.
                    // Mostly two per table row, they start on the row after the last tenant.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    // Sheet row 9 supplies item A and row 10 supplies item B on the same table
                    // row.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    // Items C and D come from sheet rows 11 and 12.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    // Items E and F come from sheet rows 13 and 14. The figures are copied as
                    // displayed, with no arithmetic done here.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    // Items G and H come from sheet rows 15 and 16.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterformat);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterformatnonbold);
                    // Item K, from sheet row 19, takes a table row of its own. So do each of the
                    // four rows that follow it.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Country Name").ApplyCharacterFormat(characterformatnonbold);
                    // Country, ZIP code and the two owner fields come from sheet rows 20 to 23.
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[20, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[21, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[22, i].Text).ApplyCharacterFormat(characterformat);
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);

                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 0].AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(characterformatnonbold);
                    housepropTable[System.Convert.ToInt32(System.Math.Round(AV + Conversion.Val(Startrow))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[23, i].Text).ApplyCharacterFormat(characterformat);
                    // The final advance and AddRow leave one spare empty row after the block. The
                    // next property's heading is written into it.
                    Startrow = Conversion.Val(Conversion.Val(Startrow) + 1.0d).ToString();
                    housepropTable.AddRow(true, true);
                    // The final offset is the block's row count: 17 rows plus one per co-owner and
                    // one per tenant. With one co-owner and two tenants, AV1 is 20, and the next
                    // property starts 20 rows below this one.
                    AV1 = Conversion.Val(Startrow);
                }
            }
            // The house-property totals are written after all property blocks, using the same
            // move-then-insert pairing as the salary bookmarks.
            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(txtHPPassInc.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
