/*
 * Fills a Word document's salary and house-property schedules from the form's spreadsheet sheets
 * and total text boxes. The salary records become blocks of rows in table 5 of the first section.
 * Other-allowance records become numbered rows in table 7. The salary totals go in at named
 * bookmarks. Each non-blank property column becomes a block in table 10, followed by two
 * house-property totals at bookmarks. Tables grow only through AddRow, which always runs just
 * before the next row index is written. Label cells use characterformatnonbold and entered values
 * use characterformat.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Reads the salary, other-allowance, house-property, co-owner and tenant sheets and
        /// several total text boxes. It writes them into tables 5, 7 and 10 of section 0 and at
        /// fixed bookmark names. It indexes those tables and bookmarks directly, so the document
        /// passed in must already contain all of them. Cell text is copied exactly as the sheet or
        /// text box shows it; no number formatting or arithmetic happens here.
        /// </summary>
        private void WordSalary_HP(
          ref BookmarksNavigator bookmarkNavigator,
          ref WCharacterFormat characterformat,
          ref WordDocument document,
          ref WCharacterFormat characterformatnonbold)
        {
            // Heading row of the salary block being written. In the no-record branch it stays 0,
            // so the blank block starts at the table's first row. It is reused later as the target
            // row in table 7.
            int row = 0;
            // Heading row for the next salary record. Each record moves it on by 11: its own 11
            // rows plus the spare row added at the end of the block.
            int index1 = 0;
            // Chooses between one filled block per salary record and a single block with empty
            // value cells when the sheet holds no records.
            if (this.sprSalary_Sheet1.NonEmptyRowCount > 0)
            {
                // The first heading is written into row 0 before any AddRow. Table 5 must
                // therefore already contain that row.
                IWTable table1 = document.Sections[0].Tables[5];
                // Sheet rows 0 to NonEmptyRowCount-1 are read by position, so records are taken
                // from the top of the sheet. For example, a count of 2 gives index2 values 0 and
                // 1.
                int num1 = checked(this.sprSalary_Sheet1.NonEmptyRowCount - 1);
                int index2 = 0;
                while (index2 <= num1)
                {
                    // A block uses table rows row to row+10. For example, the first record uses
                    // rows 0–10 and the second uses rows 11–21.
                    row = index1;
                    IWParagraph paragraph1 = ((WTextBody)table1[row, 0]).AddParagraph();
                    string str1 = "Salary";
                    // 1-based record number for the heading, so index2 0 prints "Salary1" and
                    // index2 1 prints "Salary2".
                    int num2 = checked(index2 + 1);
                    string text1 = str1 + num2.ToString();
                    paragraph1.AppendText(text1).ApplyCharacterFormat(characterformat);
                    // Appends the row that the next lines address as row+1. Every later AddRow in
                    // the block likewise comes just before the writes to the next offset. Moving a
                    // write above its AddRow would target a row that has not been added yet.
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 1), 0]).AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                    // Row row+1 holds two label/value pairs in four cells: the employer name from
                    // sheet column 0 in cell 1, and the TAN from sheet column 1 in cell 3.
                    IWParagraph paragraph2 = ((WTextBody)table1[checked(row + 1), 1]).AddParagraph();
                    string text2 = this.sprSalary_Sheet1.Cells[index2, 0].Text;
                    paragraph2.AppendText(text2).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table1[checked(row + 1), 2]).AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph3 = ((WTextBody)table1[checked(row + 1), 3]).AddParagraph();
                    string text3 = this.sprSalary_Sheet1.Cells[index2, 1].Text;
                    paragraph3.AppendText(text3).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 2), 0]).AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                    // The address comes from sheet column 14 and the nature of employment from
                    // column 13. The print order does not follow the sheet's column order.
                    IWParagraph paragraph4 = ((WTextBody)table1[checked(row + 2), 1]).AddParagraph();
                    string text4 = this.sprSalary_Sheet1.Cells[index2, 14].Text;
                    paragraph4.AppendText(text4).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table1[checked(row + 2), 2]).AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph5 = ((WTextBody)table1[checked(row + 2), 3]).AddParagraph();
                    string text5 = this.sprSalary_Sheet1.Cells[index2, 13].Text;
                    paragraph5.AppendText(text5).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 3), 0]).AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph6 = ((WTextBody)table1[checked(row + 3), 1]).AddParagraph();
                    // Town comes from column 15. The next cell pair shows state and PIN.
                    string text6 = this.sprSalary_Sheet1.Cells[index2, 15].Text;
                    paragraph6.AppendText(text6).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table1[checked(row + 3), 2]).AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph7 = ((WTextBody)table1[checked(row + 3), 3]).AddParagraph();
                    // Joins sheet columns 16 and 17 with " , ". For example, "X" and "123456"
                    // print as "X , 123456". When both cells are blank, the cell still shows " ,
                    // ".
                    string text7 = this.sprSalary_Sheet1.Cells[index2, 16].Text + " , " + this.sprSalary_Sheet1.Cells[index2, 17].Text;
                    paragraph7.AppendText(text7).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 4), 0]).AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                    // From the Gross Salary row onward, each row fills only cells 0 and 1 with a
                    // label and a value. Gross salary is read from sheet column 12.
                    IWParagraph paragraph8 = ((WTextBody)table1[checked(row + 4), 1]).AddParagraph();
                    string text8 = this.sprSalary_Sheet1.Cells[index2, 12].Text;
                    paragraph8.AppendText(text8).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 5), 0]).AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph9 = ((WTextBody)table1[checked(row + 5), 1]).AddParagraph();
                    // The section 17 amounts come from sheet columns 2, 4 and 6, in rows row+5,
                    // row+6 and row+7.
                    string text9 = this.sprSalary_Sheet1.Cells[index2, 2].Text;
                    paragraph9.AppendText(text9).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 6), 0]).AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph10 = ((WTextBody)table1[checked(row + 6), 1]).AddParagraph();
                    string text10 = this.sprSalary_Sheet1.Cells[index2, 4].Text;
                    paragraph10.AppendText(text10).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 7), 0]).AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph11 = ((WTextBody)table1[checked(row + 7), 1]).AddParagraph();
                    string text11 = this.sprSalary_Sheet1.Cells[index2, 6].Text;
                    paragraph11.AppendText(text11).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 8), 0]).AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph12 = ((WTextBody)table1[checked(row + 8), 1]).AddParagraph();
                    // The retirement-benefit and relief amounts come from sheet columns 8, 10 and
                    // 11, in rows row+8 to row+10.
                    string text12 = this.sprSalary_Sheet1.Cells[index2, 8].Text;
                    paragraph12.AppendText(text12).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 9), 0]).AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph13 = ((WTextBody)table1[checked(row + 9), 1]).AddParagraph();
                    string text13 = this.sprSalary_Sheet1.Cells[index2, 10].Text;
                    paragraph13.AppendText(text13).ApplyCharacterFormat(characterformat);
                    table1.AddRow(true, true);
                    ((WTextBody)table1[checked(row + 10), 0]).AddParagraph().AppendText("Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year.)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph14 = ((WTextBody)table1[checked(row + 10), 1]).AddParagraph();
                    string text14 = this.sprSalary_Sheet1.Cells[index2, 11].Text;
                    paragraph14.AppendText(text14).ApplyCharacterFormat(characterformat);
                    // The eleventh AddRow of the block creates row+11. It stays empty here and
                    // becomes the next record's heading row. After the last record it remains as
                    // one blank trailing row; with two records, for example, row 22 is left empty.
                    table1.AddRow(true, true);
                    // Moves the heading cursor onto the spare row just added. The next pass then
                    // writes its "SalaryN" into an existing row without calling AddRow first.
                    index1 = checked(row + 11);
                    checked { ++index2; }
                }
            }
            else
            {
                // With no salary records, one block of labels with empty value cells is written
                // starting at row 0, because row is still 0 here.
                IWTable table = document.Sections[0].Tables[5];
                IWParagraph paragraph15 = ((WTextBody)table[row, 0]).AddParagraph();
                string str = "Salary";
                // Always 1, so this branch always prints the heading "Salary1".
                int num = checked(0 + 1);
                string text15 = str + num.ToString();
                paragraph15.AppendText(text15).ApplyCharacterFormat(characterformat);
                // The nine AddRow calls in this branch create rows 1 to 9. The blank block fills
                // rows 0 to 9, and no spare row is added after it.
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 1), 0]).AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 1), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                ((WTextBody)table[checked(row + 1), 2]).AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 1), 3]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 2), 0]).AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 2), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                ((WTextBody)table[checked(row + 2), 2]).AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 2), 3]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 3), 0]).AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 3), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                ((WTextBody)table[checked(row + 3), 2]).AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 3), 3]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 4), 0]).AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 4), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 5), 0]).AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 5), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 6), 0]).AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 6), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 7), 0]).AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 7), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 8), 0]).AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 8), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow(true, true);
                ((WTextBody)table[checked(row + 9), 0]).AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                ((WTextBody)table[checked(row + 9), 1]).AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
            }
            // Index of the last allowance record. An empty sheet gives -1, so the loop body never
            // runs and table 7 is left untouched.
            int num3 = checked(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1);
            int index3 = 0;
            while (index3 <= num3)
            {
                // Table row 0 is not written by this loop, so records go to rows 1 onward. Record
                // index3 lands on row index3+1.
                row = checked(index3 + 1);
                // Fetched on every pass, but it is always the same table at position 7.
                IWTable table = document.Sections[0].Tables[7];
                // Appends a row for every record except the last, one pass ahead of when it is
                // written. With a single record no AddRow runs at all and row 1 is still written,
                // so table 7 must start with at least rows 0 and 1. For example, three records
                // append rows 2 and 3 on passes 0 and 1, fill rows 1 to 3, and leave no empty row.
                if (index3 < checked(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                IWParagraph paragraph16 = ((WTextBody)table[row, 0]).AddParagraph();
                // Serial number shown in cell 0 is 1-based: index3 0 prints "1".
                int num4 = checked(index3 + 1);
                string text16 = num4.ToString();
                paragraph16.AppendText(text16).ApplyCharacterFormat(characterformat);
                IWParagraph paragraph17 = ((WTextBody)table[row, 1]).AddParagraph();
                string text17 = this.sprOtherAllowanceDetails_Sheet1.Cells[index3, 0].Text;
                paragraph17.AppendText(text17).ApplyCharacterFormat(characterformat);
                // Document cell 2 takes sheet column 2 and document cell 3 takes sheet column 1,
                // so these two columns are swapped relative to the sheet.
                IWParagraph paragraph18 = ((WTextBody)table[row, 2]).AddParagraph();
                string text18 = this.sprOtherAllowanceDetails_Sheet1.Cells[index3, 2].Text;
                paragraph18.AppendText(text18).ApplyCharacterFormat(characterformat);
                IWParagraph paragraph19 = ((WTextBody)table[row, 3]).AddParagraph();
                string text19 = this.sprOtherAllowanceDetails_Sheet1.Cells[index3, 1].Text;
                paragraph19.AppendText(text19).ApplyCharacterFormat(characterformat);
                checked { ++index3; }
            }
            // Each MoveToBookmark sets the navigator's position, and the InsertText right after it
            // writes at that bookmark. Every pair must stay together and in this order, or the
            // text lands at the previous bookmark.
            bookmarkNavigator.MoveToBookmark("SchSal3");
            string text20 = this.txtTotalOtherAllowance.Text;
            bookmarkNavigator.InsertText(text20).ApplyCharacterFormat(characterformat);
            // The Ded89Aiia bookmark receives the relief u/s 89A text box value.
            bookmarkNavigator.MoveToBookmark("Ded89Aiia");
            string text21 = this.txtIncreliefus89A.Text;
            bookmarkNavigator.InsertText(text21).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SalGrs");
            string text22 = this.txtTotalGrossSalary.Text;
            bookmarkNavigator.InsertText(text22).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal4");
            string text23 = this.txtNetSalary.Text;
            bookmarkNavigator.InsertText(text23).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5");
            string text24 = this.txtDeductionUS16.Text;
            bookmarkNavigator.InsertText(text24).ApplyCharacterFormat(characterformat);
            // The bookmarks SchSal5a, SchSal5b and SchSal5c take txtSal16ia, txtSal16ii and
            // txtSal16iii respectively.
            bookmarkNavigator.MoveToBookmark("SchSal5a");
            string text25 = this.txtSal16ia.Text;
            bookmarkNavigator.InsertText(text25).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5b");
            string text26 = this.txtSal16ii.Text;
            bookmarkNavigator.InsertText(text26).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5c");
            string text27 = this.txtSal16iii.Text;
            // text28 is the same string as text27 under a second name.
            string text28 = text27;
            bookmarkNavigator.InsertText(text28).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal6");
            string text29 = this.txtSalaryIncome.Text;
            string text30 = text29;
            bookmarkNavigator.InsertText(text30).ApplyCharacterFormat(characterformat);
            // num5 is the table-10 row for the current property's heading. num6 is the number of
            // rows the previously printed property block used. Both start at 0, so the first
            // printed property starts at row 0.
            int num5 = 0;
            int num6 = 0;
            // Properties are sheet columns and fields are sheet rows. Columns 1 to
            // NonEmptyColumnCount-1 are visited, and column 0 is never treated as a property.
            int num7 = checked(this.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            int column = 1;
            while (column <= num7)
            {
                // A column is printed only when its row-0 address text is not empty, compared as
                // binary text. Skipped columns leave num5 and num6 unchanged, so they take up no
                // table rows.
                if (Operators.CompareString(this.sprHouseProperty_Sheet1.Cells[0, column].Text, "", false) != 0)
                {
                    // Adds the previous block's length to the previous heading row. For example, a
                    // first block of 17 rows puts the next heading at row 17.
                    num5 = checked(num5 + num6);
                    int headingRow = num5;
                    // str2 to str21 hold row offsets inside the block as strings. Each step
                    // converts the offset to double, adds 1 and converts it back. Math.Round of
                    // headingRow plus the offset gives the table row. The offsets stay whole
                    // numbers, so the conversions and rounding give exact integers.
                    string str2 = Conversions.ToString(0);
                    IWSection section1 = document.Sections[0];
                    IWTable table = section1.Tables[10];
                    IWParagraph paragraph20 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str2))), 0]).AddParagraph();
                    // Numbered by sheet column, not by printed count. If column 2 has no address,
                    // for example, the headings read "Property 1" then "Property 3".
                    string text31 = "Property " + column.ToString();
                    paragraph20.AppendText(text31).ApplyCharacterFormat(characterformat);
                    // Offset 1. The same order repeats for each row: compute the next offset,
                    // AddRow, then write at headingRow plus that offset.
                    string str3 = Conversions.ToString(Conversions.ToDouble(str2) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str3))), 0]).AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph21 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str3))), 1]).AddParagraph();
                    // Sheet row 0 supplies the address and row 1 the town, both on offset 1.
                    string text32 = this.sprHouseProperty_Sheet1.Cells[0, column].Text;
                    paragraph21.AppendText(text32).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str3))), 2]).AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph22 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str3))), 3]).AddParagraph();
                    string text33 = this.sprHouseProperty_Sheet1.Cells[1, column].Text;
                    paragraph22.AppendText(text33).ApplyCharacterFormat(characterformat);
                    string str4 = Conversions.ToString(Conversions.ToDouble(str3) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str4))), 0]).AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph23 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str4))), 1]).AddParagraph();
                    // Sheet rows 2 and 3 are joined with a bare ",", so "X" and "123456" print as
                    // "X,123456".
                    string text34 = this.sprHouseProperty_Sheet1.Cells[2, column].Text + "," + this.sprHouseProperty_Sheet1.Cells[3, column].Text;
                    paragraph23.AppendText(text34).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str4))), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                    // ConditionalCompareObjectEqual with false compares the cell's Value with
                    // "True" as binary text. Any other value prints "No".
                    if (Operators.ConditionalCompareObjectEqual(this.sprHouseProperty_Sheet1.Cells[4, column].Value, "True", false))
                        ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str4))), 3]).AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    else
                        ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str4))), 3]).AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    string str5 = Conversions.ToString(Conversions.ToDouble(str4) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str5))), 0]).AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph24 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str5))), 1]).AddParagraph();
                    // The percentage share comes from sheet row 5 on offset 3.
                    string text35 = this.sprHouseProperty_Sheet1.Cells[5, column].Text;
                    paragraph24.AppendText(text35).ApplyCharacterFormat(characterformat);
                    // Offset 4 is a header row of four co-owner column labels.
                    string str6 = Conversions.ToString(Conversions.ToDouble(str5) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str6))), 0]).AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str6))), 1]).AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str6))), 2]).AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str6))), 3]).AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    // Offset 5, on a freshly added row, is where the first matching co-owner is
                    // written.
                    string str7 = Conversions.ToString(Conversions.ToDouble(str6) + 1.0);
                    table.AddRow(true, true);
                    int num8 = checked(this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                    int index4 = 0;
                    while (index4 <= num8)
                    {
                        // Compares as doubles, so a cell showing "2" matches property column 2.
                        if (Conversions.ToDouble(this.sprITR2CoOwnerProp_Sheet1.Cells[index4, 0].Text) == (double)column)
                        {
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str7))), 0]).AddParagraph().AppendText(this.sprITR2CoOwnerProp_Sheet1.Cells[index4, 1].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str7))), 1]).AddParagraph().AppendText(this.sprITR2CoOwnerProp_Sheet1.Cells[index4, 2].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str7))), 2]).AddParagraph().AppendText(this.sprITR2CoOwnerProp_Sheet1.Cells[index4, 3].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str7))), 3]).AddParagraph().AppendText(this.sprITR2CoOwnerProp_Sheet1.Cells[index4, 4].Text).ApplyCharacterFormat(characterformat);
                            // Each co-owner advances the offset and appends a row. After the loop,
                            // str7 therefore points at an empty row.
                            str7 = Conversions.ToString(Conversions.ToDouble(str7) + 1.0);
                            table.AddRow(true, true);
                        }
                        checked { ++index4; }
                    }
                    // Adds 1 to str7, so the row at str7 stays blank and "Type of Property" goes
                    // after it. With no co-owners, for example, offset 5 is blank and the type
                    // goes on offset 6.
                    string str9 = Conversions.ToString(Conversions.ToDouble(str7) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str9))), 0]).AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph25 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str9))), 1]).AddParagraph();
                    // The property type comes from sheet row 6.
                    string text36 = this.sprHouseProperty_Sheet1.Cells[6, column].Text;
                    paragraph25.AppendText(text36).ApplyCharacterFormat(characterformat);
                    // str10 is the first tenant row. With no matching tenants, it is the row for
                    // items A and B.
                    string str10 = Conversions.ToString(Conversions.ToDouble(str9) + 1.0);
                    table.AddRow(true, true);
                    // Uses the same matching rule as the co-owners: tenant sheet column 0 holds
                    // the property column number. Each tenant gets its own row, with the name and
                    // PAN labels repeated on that row.
                    int num9 = checked(this.sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                    int index5 = 0;
                    while (index5 <= num9)
                    {
                        if (Conversions.ToDouble(this.sprTenantDetails_Sheet1.Cells[index5, 0].Text) == (double)column)
                        {
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 0]).AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 1]).AddParagraph().AppendText(this.sprTenantDetails_Sheet1.Cells[index5, 1].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 2]).AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 3]).AddParagraph().AppendText(this.sprTenantDetails_Sheet1.Cells[index5, 2].Text).ApplyCharacterFormat(characterformat);
                            // Advances past the tenant row just written and appends a row, so
                            // items A and B follow the last tenant directly with no blank row
                            // between.
                            str10 = Conversions.ToString(Conversions.ToDouble(str10) + 1.0);
                            table.AddRow(true, true);
                        }
                        checked { ++index5; }
                    }
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 0]).AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    // Items A and B share one row, with values from sheet rows 9 and 10.
                    IWParagraph paragraph26 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 1]).AddParagraph();
                    string text37 = this.sprHouseProperty_Sheet1.Cells[9, column].Text;
                    paragraph26.AppendText(text37).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 2]).AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph27 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str10))), 3]).AddParagraph();
                    string text38 = this.sprHouseProperty_Sheet1.Cells[10, column].Text;
                    paragraph27.AppendText(text38).ApplyCharacterFormat(characterformat);
                    // Items C to J take two per row: sheet rows 11/12, 13/14, 15/16 and 17/18 on
                    // offsets str12 to str15.
                    string str12 = Conversions.ToString(Conversions.ToDouble(str10) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str12))), 0]).AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph28 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str12))), 1]).AddParagraph();
                    string text39 = this.sprHouseProperty_Sheet1.Cells[11, column].Text;
                    paragraph28.AppendText(text39).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str12))), 2]).AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph29 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str12))), 3]).AddParagraph();
                    string text40 = this.sprHouseProperty_Sheet1.Cells[12, column].Text;
                    paragraph29.AppendText(text40).ApplyCharacterFormat(characterformat);
                    string str13 = Conversions.ToString(Conversions.ToDouble(str12) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str13))), 0]).AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph30 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str13))), 1]).AddParagraph();
                    string text41 = this.sprHouseProperty_Sheet1.Cells[13, column].Text;
                    paragraph30.AppendText(text41).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str13))), 2]).AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph31 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str13))), 3]).AddParagraph();
                    string text42 = this.sprHouseProperty_Sheet1.Cells[14, column].Text;
                    paragraph31.AppendText(text42).ApplyCharacterFormat(characterformat);
                    string str14 = Conversions.ToString(Conversions.ToDouble(str13) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str14))), 0]).AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph32 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str14))), 1]).AddParagraph();
                    string text43 = this.sprHouseProperty_Sheet1.Cells[15, column].Text;
                    paragraph32.AppendText(text43).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str14))), 2]).AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph33 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str14))), 3]).AddParagraph();
                    string text44 = this.sprHouseProperty_Sheet1.Cells[16, column].Text;
                    paragraph33.AppendText(text44).ApplyCharacterFormat(characterformat);
                    string str15 = Conversions.ToString(Conversions.ToDouble(str14) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str15))), 0]).AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph34 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str15))), 1]).AddParagraph();
                    string text45 = this.sprHouseProperty_Sheet1.Cells[17, column].Text;
                    paragraph34.AppendText(text45).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str15))), 2]).AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph35 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str15))), 3]).AddParagraph();
                    string text46 = this.sprHouseProperty_Sheet1.Cells[18, column].Text;
                    paragraph35.AppendText(text46).ApplyCharacterFormat(characterformat);
                    string str16 = Conversions.ToString(Conversions.ToDouble(str15) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str16))), 0]).AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph36 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str16))), 1]).AddParagraph();
                    // Item K and the fields after it take one per row: sheet rows 19 to 23 on
                    // offsets str16 to str20.
                    string text47 = this.sprHouseProperty_Sheet1.Cells[19, column].Text;
                    paragraph36.AppendText(text47).ApplyCharacterFormat(characterformat);
                    string str17 = Conversions.ToString(Conversions.ToDouble(str16) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str17))), 0]).AddParagraph().AppendText("Country Name").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph37 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str17))), 1]).AddParagraph();
                    string text48 = this.sprHouseProperty_Sheet1.Cells[20, column].Text;
                    paragraph37.AppendText(text48).ApplyCharacterFormat(characterformat);
                    string str18 = Conversions.ToString(Conversions.ToDouble(str17) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str18))), 0]).AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph38 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str18))), 1]).AddParagraph();
                    string text49 = this.sprHouseProperty_Sheet1.Cells[21, column].Text;
                    paragraph38.AppendText(text49).ApplyCharacterFormat(characterformat);
                    string str19 = Conversions.ToString(Conversions.ToDouble(str18) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str19))), 0]).AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph39 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str19))), 1]).AddParagraph();
                    string text50 = this.sprHouseProperty_Sheet1.Cells[22, column].Text;
                    paragraph39.AppendText(text50).ApplyCharacterFormat(characterformat);
                    string str20 = Conversions.ToString(Conversions.ToDouble(str19) + 1.0);
                    table.AddRow(true, true);
                    ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str20))), 0]).AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(characterformatnonbold);
                    IWParagraph paragraph40 = ((WTextBody)table[checked((int)Math.Round(headingRow + Conversions.ToDouble(str20))), 1]).AddParagraph();
                    string text51 = this.sprHouseProperty_Sheet1.Cells[23, column].Text;
                    paragraph40.AppendText(text51).ApplyCharacterFormat(characterformat);
                    // str21 is a freshly added empty row that becomes the next property's heading
                    // row. After the last property it remains as a blank trailing row.
                    string str21 = Conversions.ToString(Conversions.ToDouble(str20) + 1.0);
                    table.AddRow(true, true);
                    // Stores the block length for the next heading. With no co-owners or tenants,
                    // offsets 0 to 16 are written and num6 becomes 17; each matched co-owner or
                    // tenant adds 1 to that.
                    num6 = Conversions.ToInteger(str21);
                }
                checked { ++column; }
            }
            // The house-property totals go in with the same move-then-insert pairing: txtHPPassInc
            // at HP3a, then txtHousePropIncome at HP3b.
            bookmarkNavigator.MoveToBookmark("HP3a");
            string text52 = this.txtHPPassInc.Text;
            bookmarkNavigator.InsertText(text52).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            string text53 = this.txtHousePropIncome.Text;
            // text54 is the same string as text53 under a second name.
            string text54 = text53;
            bookmarkNavigator.InsertText(text54).ApplyCharacterFormat(characterformat);
        }
    }
}
