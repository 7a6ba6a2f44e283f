/*
 * Fills a Word template with the salary and house-property schedules, reading values from the
 * form's grid sheets and text boxes. The caller passes an opened WordDocument, a
 * BookmarksNavigator on it, and two character formats: one for values and headings, one for plain
 * labels. Section 0 tables 5, 7 and 10 grow row by row through AddRow, so each new block lands
 * just below the previous one. Totals go in by moving the navigator to named bookmarks. Table
 * indexes and bookmark names must match the template.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using ElvaTec;
using Syncfusion.DocIO.DLS;
using Microsoft.VisualBasic;
namespace ElveTra

{
    public partial class frmITR2U_24 : Form
    {
        /// <summary>
        /// Runs in a fixed order: salary blocks into table 5, other-allowance rows into table 7,
        /// salary totals at bookmarks, then property blocks into table 10 and the two property
        /// totals. The parameters are passed by reference but are only used here, never reassigned.
        /// Values are copied as the cells' display text, so amounts appear exactly as formatted in
        /// the grids.
        /// </summary>
        private void WordSalary_HP(ref BookmarksNavigator bookmarkNavigator,
                            ref WCharacterFormat characterformat, ref WordDocument document, ref WCharacterFormat characterformatnonbold)
        {

            // rCnt holds the first row of the next salary block and sr the first row of the
            // current one. Later, rCnt is reused as the last index of the allowance rows and then
            // of the property columns.
            int rCnt = 0, sr = 0, lastRow;
            WTable table; int i = 0, j;
            // With at least one salary row, each employer gets its own block. Otherwise a single
            // blank block keeps the labels in the output.
            if (sprSalary_Sheet1.NonEmptyRowCount > 0)
            {
                // The table is found by position in section 0, so adding or removing a table
                // earlier in the template changes which table gets written.
                table = document.Sections[0].Tables[5] as WTable;
                lastRow = sprSalary_Sheet1.NonEmptyRowCount - 1;
                // One block per non-empty salary row, read by loop index from row 0 upward.
                for (i = 0; i <= lastRow; i++)
                {
                    // Each block takes 11 rows: the heading at sr and ten label rows at sr+1 to
                    // sr+10. rCnt is zeroed so the rCnt + sr sums below reduce to sr + k. For
                    // example, the second employer gets sr = 11 and its gross salary at row 15.
                    sr = rCnt; rCnt = 0;
                    // Row sr must already exist. Row 0 comes from the template, and each later
                    // heading uses the row added at the end of the previous block.
                    table[sr, 0].AddParagraph().AppendText("Salary" + (i + 1)).ApplyCharacterFormat(characterformat);
                    // Each AddRow comes before the row it makes available is written, keeping the
                    // table one row ahead of the index being filled. Cells 0 to 3 are addressed,
                    // so the template row needs at least four cells.
                    table.AddRow();
                    table[rCnt + sr + 1, 0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                    // Grid columns are not in label order: 0 name, 1 TAN, 14 address, 13 nature,
                    // 15 town, 16 and 17 state and PIN, 12 gross, then 2, 4, 6, 8, 10 and 11 for
                    // the section rows.
                    table[rCnt + sr + 1, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    table[rCnt + sr + 1, 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 1, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 2, 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 2, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                    table[rCnt + sr + 2, 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 2, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 3, 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 3, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                    table[rCnt + sr + 3, 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                    // State and PIN share one cell, joined with " , ".
                    table[rCnt + sr + 3, 3].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 16].Text + " , " + sprSalary_Sheet1.Cells[i, 17].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 4, 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 4, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 5, 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 5, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 6, 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 6, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[rCnt + sr + 7, 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                    table[rCnt + sr + 7, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    // These rows index from sr alone. Because rCnt is 0 at this point, they line
                    // up with the rows above.
                    table[sr + 8, 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                    table[sr + 8, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[sr + 9, 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                    table[sr + 9, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                    table.AddRow();
                    table[sr + 10, 0].AddParagraph().AppendText("Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year.)").ApplyCharacterFormat(characterformatnonbold);
                    table[sr + 10, 1].AddParagraph().AppendText(sprSalary_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                    // The trailing AddRow supplies the heading row of the next block, which rCnt
                    // then points at.
                    table.AddRow();
                    rCnt = sr + 11;
                }
            }
            else
            {
                // This branch runs with sr, rCnt and i all 0. It writes "Salary1" at row 0 and
                // empty values from row 1 through row 9, ending at the second retirement-benefit
                // row without adding a row after it.
                table = document.Sections[0].Tables[5] as WTable;
                table[sr, 0].AddParagraph().AppendText("Salary" + (i + 1)).ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 1, 0].AddParagraph().AppendText("Name of Employer").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 1, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table[rCnt + sr + 1, 2].AddParagraph().AppendText("TAN of Employer").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 1, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 2, 0].AddParagraph().AppendText("Address of Employer").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 2, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table[rCnt + sr + 2, 2].AddParagraph().AppendText(" Nature of Employment").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 2, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 3, 0].AddParagraph().AppendText("Town/City").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 3, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table[rCnt + sr + 3, 2].AddParagraph().AppendText("State,Pin").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 3, 3].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 4, 0].AddParagraph().AppendText("Gross Salary").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 4, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 5, 0].AddParagraph().AppendText("Salary as per section 17(1) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 5, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 6, 0].AddParagraph().AppendText("Value of perquisites as per section 17(2) (drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 6, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[rCnt + sr + 7, 0].AddParagraph().AppendText("Profit in lieu of salary as per section 17(3)(drop down to be provided)").ApplyCharacterFormat(characterformatnonbold);
                table[rCnt + sr + 7, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[sr + 8, 0].AddParagraph().AppendText("Income from retirement benefit account mainatained in a notified country u/s 89A (choose country from drop down menu)").ApplyCharacterFormat(characterformatnonbold);
                table[sr + 8, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
                table.AddRow();
                table[sr + 9, 0].AddParagraph().AppendText("Income from retirement benefit account maintained in a country (other than notified country u/s 89a)").ApplyCharacterFormat(characterformatnonbold);
                table[sr + 9, 1].AddParagraph().AppendText("").ApplyCharacterFormat(characterformat);
            }
            // rCnt now becomes the last allowance index. With no allowance rows it is -1, the loop
            // is skipped, and the template rows of table 7 stay blank.
            rCnt = sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= rCnt; i++)
            {
                // Row 0 of table 7 is taken as the heading, so item i goes to row i+1. The
                // template must already hold row 1 for the first item.
                sr = i + 1;
                table = document.Sections[0].Tables[7] as WTable;
                // A row is added for every item except the last, because the next item needs a row
                // and the first one comes from the template. Three items fill rows 1 to 3 and add
                // two rows.
                if (i < sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                // The serial number is i+1. The next columns take grid cells 0, 2 and 1 in that
                // order.
                table[sr, 0].AddParagraph().AppendText("" + (i + 1)).ApplyCharacterFormat(characterformat);
                table[sr, 1].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[sr, 2].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[sr, 3].AddParagraph().AppendText(sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
            }
            // These totals come from the form's text boxes as shown, not from the grids. Each
            // MoveToBookmark must find its bookmark before InsertText writes at that position.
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
            bookmarkNavigator.MoveToBookmark("SchSal5a");
            bookmarkNavigator.InsertText(txtSal16ia.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5b");
            bookmarkNavigator.InsertText(txtSal16ii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal5c");
            bookmarkNavigator.InsertText(txtSal16iii.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchSal6");
            bookmarkNavigator.InsertText(txtSalaryIncome.Text).ApplyCharacterFormat(characterformat);
            // rch is the first row of the current property block and tblrow the row count of the
            // previous block, so their sum walks down table 10 without overlap.
            int rch = 0;
            int tblrow = 0;
            string strDB;
            // strDB is the row offset inside the block, kept as text. Conversion.Val reads it back
            // as a double, and Conversion.Str writes it with a leading space for non-negative
            // values, which Convert.ToInt32 accepts.
            strDB = Convert.ToString(0);
            // Properties are columns of the sheet starting at column 1. Rows of each column hold
            // that property's fields, with the address in row 0.
            rCnt = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (j = 1; j <= rCnt; j++)
            {
                // A column with an empty address is skipped and uses no rows. The heading uses the
                // column number, so if column 2 is skipped the next heading reads "Property 3".
                if (sprHouseProperty_Sheet1.Cells[0, j].Text != "")
                {
                    // For the first property, rch is 0 + 0. A property with no co-owners or
                    // tenants uses 17 rows, so the next block would start at rch 17.
                    rch = rch + tblrow;
                    strDB = Convert.ToString(0);
                    table = document.Sections[0].Tables[10] as WTable;
                    // The double from Val is rounded with Math.Round, then Convert.ToInt32 turns
                    // it into a row index.
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Property " + j).ApplyCharacterFormat(characterformat);
                    // Every offset increment is paired with an AddRow, so row rch + strDB always
                    // exists when it is written.
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    // State and PIN share one cell, joined by a comma from grid rows 2 and 3.
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, j].Text + "," + sprHouseProperty_Sheet1.Cells[3, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                    // The co-owned cell is read through Value. A boolean true converts to "True";
                    // anything else, including an empty cell, prints "No".
                    if (Convert.ToString(sprHouseProperty_Sheet1.Cells[4, j].Value) == "True")
                    {
                        table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    }
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    // This row holds only column headings. The matching co-owner values follow on
                    // separate rows below.
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    // Co-owners are found by scanning every sheet row and comparing column 0, read
                    // as a number, with the column index j. Text that Val reads as 0 never matches
                    // any property.
                    for (i = 0; i <= sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        if (Conversion.Val(sprITR2CoOwnerProp_Sheet1.Cells[i, 0].Text) == j)
                        {
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                            strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                            table.AddRow();
                        }
                    }
                    // This extra increment leaves one row without text between the co-owner rows
                    // and Type of Property. With no co-owners, the co-owner headings sit at offset
                    // 4 and Type at offset 6.
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    // Tenant rows match by the same numeric test, one row each. The A/B line below
                    // is written without a prior increment, onto the row added after Type or after
                    // the last tenant.
                    for (i = 0; i <= sprTenantDetails_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        if (Conversion.Val(sprTenantDetails_Sheet1.Cells[i, 0].Text) == j)
                        {
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                            table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                            strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                            table.AddRow();
                        }
                    }
                    // From here, grid rows 9 to 23 of column j follow, one or two fields per table
                    // row and one increment per row.
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, j].Text).ApplyCharacterFormat(characterformat);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Country Name").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[20, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[21, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[22, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 0].AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(characterformatnonbold);
                    table[Convert.ToInt32(Math.Round(rch + Conversion.Val(strDB))), 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[23, j].Text).ApplyCharacterFormat(characterformat);
                    strDB = Conversion.Str(Conversion.Val(strDB) + 1);
                    table.AddRow();
                    // tblrow becomes the rows used by this block, including the just-added empty
                    // row that the next heading reuses. That is 17 plus one per matching co-owner
                    // and tenant; for example, 2 co-owners and 1 tenant give 20.
                    tblrow = Convert.ToInt32(strDB);
                }
            }
            // The property totals also come straight from text boxes and are written even when no
            // property column was filled.
            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(this.txtHPPassInc.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(this.txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
