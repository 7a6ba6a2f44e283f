/*
 * Fills the house-property part of a Word report from form spreadsheets, starts ITR-7 JSON
 * validation, and loads an ITR-7 JSON return back into the form. WordHP reads one column per
 * property from sprHouseProperty_Sheet1 and joins in the matching rows of the co-owner and tenant
 * sheets. It appends those blocks to table 54 of the document's first section, then fills two
 * bookmarks from text boxes. ImportFromJSon deserializes a file into ITR7U_24MainJson and passes
 * its ITR7 object through a fixed sequence of schedule importers, each of which can replace it by
 * reference. Both paths share only the form's controls and sheets.
 */
using System;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex;
using BriteRex.API21;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Writes one block of rows per filled property column into table 54, then the two totals
        /// at bookmarks HP3a and HP3b. characterformat styles the "Property n" headings and every
        /// value taken from the sheets, and characterformatnonbold styles the fixed labels. All
        /// four arguments are passed by ref but are only read and written through, never
        /// reassigned. Row 0 of table 54 must already exist, because the first heading is written
        /// there before any row is appended.
        /// </summary>
        private void WordHP(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document, ref WCharacterFormat characterformatnonbold)
        {
            int i;
            // baseRow is the table row where the current property's block starts. nextBaseRow is
            // set at the end of each block and becomes baseRow for the next filled column.
            int baseRow = 0;
            int nextBaseRow = 0;
            // rowIndex is the offset inside the current block. It is kept as a string and
            // converted to double and back at each step, so the target row is always
            // Math.Round(baseRow + offset) cast to int.
            string rowIndex = Conversions.ToString(0d);
            // Columns run from 1 to NonEmptyColumnCount - 1, so with 4 non-empty columns the loop
            // visits columns 1, 2 and 3, and column 0 is never read as a property. The column
            // number i also serves as the property number that the co-owner and tenant sheets
            // refer to.
            int loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (i = 1; i <= loopTo; i++)
            {
                {
                    var withBlock = sprHouseProperty_Sheet1;
                    // A column whose first row (the address) is empty is skipped. It adds no rows
                    // and leaves nextBaseRow unchanged.
                    if (Operators.CompareString(withBlock.Cells[0, i].Text, "", false) != 0)
                    {
                        // Resets the block start and offset for this property.
                        baseRow = nextBaseRow;
                        rowIndex = Conversions.ToString(0d);
                        // Every write in this block targets table 54 of section 0, so the template
                        // must contain at least 55 tables in its first section.
                        var withBlock1 = document.Sections[0].Tables[54];
                        {
                            // The heading goes into column 0 of the block's first row, which must
                            // already exist. For the first property that is row 0 of the template
                            // table.
                            var withBlock2 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock2.AddParagraph().AppendText("Property " + i.ToString()).ApplyCharacterFormat(characterformat);
                        }

                        // This step repeats before each new row: the offset grows by one and
                        // AddRow appends a row at the end of the table. The cells written next
                        // exist only because the offset row was just appended. If the two steps
                        // were split or reordered, the indexer would point past the last row.
                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock3 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock3.AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock4 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            // Row 0 of the property column holds the address, row 1 the town or
                            // city, rows 2 and 3 the state and PIN, row 4 the co-owned flag, row 5
                            // the share percentage, and row 6 the let-out value.
                            withBlock4.AddParagraph().AppendText(withBlock.Cells[0, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock5 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock5.AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock6 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock6.AddParagraph().AppendText(withBlock.Cells[1, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock7 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock7.AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock8 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            // State and PIN are joined with a bare comma. For example, cells "A"
                            // and "123" print as "A,123".
                            withBlock8.AddParagraph().AppendText(withBlock.Cells[2, i].Text + "," + withBlock.Cells[3, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        // Row 4 must hold text that Conversions.ToBoolean accepts, such as "True"
                        // or "False". Other text throws an exception and stops the whole report.
                        // Both branches write the same label and differ only in printing Yes or
                        // No.
                        if (Conversions.ToBoolean(withBlock.Cells[4, i].Text))
                        {
                            {
                                var withBlock9 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                                withBlock9.AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                            }

                            {
                                var withBlock10 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                                withBlock10.AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                            }
                        }
                        else
                        {
                            {
                                var withBlock11 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                                withBlock11.AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                            }

                            {
                                var withBlock12 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                                withBlock12.AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                            }
                        }

                        // Share-percentage row. Only column 1 gets a value, so columns 2 and 3 of
                        // this row stay empty.
                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock13 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock13.AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock14 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock14.AddParagraph().AppendText(withBlock.Cells[5, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        // Header row for the co-owner table. The four labels fill all four cells,
                        // and the matching co-owner rows below use the same column layout.
                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock15 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock15.AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock16 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock16.AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock17 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock17.AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock18 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock18.AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        int loopTo1 = sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1;
                        for (int coOwnerRow = 0; coOwnerRow <= loopTo1; coOwnerRow++)
                        {
                            // A co-owner row belongs to this property when its column 0 equals the
                            // property's column number i. For example, a row holding "2" is listed
                            // under property 2. Columns 1 to 4 supply name, PAN, Aadhaar and
                            // share.
                            if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 0].Text) == i)
                            {
                                {
                                    var withBlock19 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                                    withBlock19.AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 1].Text).ApplyCharacterFormat(characterformat);
                                }

                                {
                                    var withBlock20 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                                    withBlock20.AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 2].Text).ApplyCharacterFormat(characterformat);
                                }

                                {
                                    var withBlock21 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                                    withBlock21.AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 3].Text).ApplyCharacterFormat(characterformat);
                                }

                                {
                                    var withBlock22 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                                    withBlock22.AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[coOwnerRow, 4].Text).ApplyCharacterFormat(characterformat);
                                }

                                // Each matched co-owner writes into the current row and then
                                // appends one more. After the loop, the offset therefore points at
                                // an appended row that has not been written.
                                rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                                withBlock1.AddRow(true, true);
                            }
                        }

                        // Moves past the row left unwritten after the co-owner loop, so one empty
                        // row always sits between the co-owner list and the "if let out" row. This
                        // holds whether or not any co-owners matched.
                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock23 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock23.AddParagraph().AppendText("if let out").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock24 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock24.AddParagraph().AppendText(withBlock.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        // Tenants are matched to the property the same way as co-owners: column 0
                        // must parse as a number and equal i. Column 1 holds the tenant's name and
                        // column 2 the PAN.
                        int loopTo2 = sprTenantDetails_Sheet1.NonEmptyRowCount - 1;
                        for (int tenantRow = 0; tenantRow <= loopTo2; tenantRow++)
                        {
                            if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[tenantRow, 0].Text) == i)
                            {
                                {
                                    var withBlock25 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                                    withBlock25.AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                                }

                                {
                                    var withBlock26 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                                    withBlock26.AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[tenantRow, 1].Text).ApplyCharacterFormat(characterformat);
                                }

                                {
                                    var withBlock27 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                                    withBlock27.AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                                }

                                {
                                    var withBlock28 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                                    withBlock28.AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[tenantRow, 2].Text).ApplyCharacterFormat(characterformat);
                                }

                                // Each matched tenant takes one full row of label and value pairs,
                                // then appends the next row.
                                rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                                withBlock1.AddRow(true, true);
                            }
                        }

                        {
                            // No increment comes before this row. The amounts start in the row
                            // left open by the tenant loop, or straight after the "if let out" row
                            // when no tenant matched.
                            var withBlock29 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock29.AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock30 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            // Rows 9 to 19 of the property column hold the computed amounts A to
                            // K. They are printed as text in two pairs per row, with the label in
                            // columns 0 or 2 and the value in columns 1 or 3.
                            withBlock30.AddParagraph().AppendText(withBlock.Cells[9, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock31 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock31.AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock32 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock32.AddParagraph().AppendText(withBlock.Cells[10, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock33 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock33.AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock34 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock34.AddParagraph().AppendText(withBlock.Cells[11, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock35 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock35.AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock36 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock36.AddParagraph().AppendText(withBlock.Cells[12, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock37 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock37.AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock38 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock38.AddParagraph().AppendText(withBlock.Cells[13, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock39 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock39.AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock40 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock40.AddParagraph().AppendText(withBlock.Cells[14, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock41 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            // Amounts G and H share one table row, like the other lettered pairs.
                            withBlock41.AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock42 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock42.AddParagraph().AppendText(withBlock.Cells[15, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock43 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock43.AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock44 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock44.AddParagraph().AppendText(withBlock.Cells[16, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock45 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            withBlock45.AddParagraph().AppendText("I. Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock46 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock46.AddParagraph().AppendText(withBlock.Cells[17, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        {
                            var withBlock47 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 2];
                            withBlock47.AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock48 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 3];
                            withBlock48.AddParagraph().AppendText(withBlock.Cells[18, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        {
                            var withBlock49 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 0];
                            // K is the last amount and fills only columns 0 and 1 of its row.
                            withBlock49.AddParagraph().AppendText("K. Income from house property(I-J)").ApplyCharacterFormat(characterformatnonbold);
                        }

                        {
                            var withBlock50 = (WTextBody)withBlock1[(int)Math.Round(baseRow + Conversions.ToDouble(rowIndex)), 1];
                            withBlock50.AddParagraph().AppendText(withBlock.Cells[19, i].Text).ApplyCharacterFormat(characterformat);
                        }

                        // Appends one trailing row after K, which the next filled property's
                        // heading writes into.
                        rowIndex = Conversions.ToString(Conversions.ToDouble(rowIndex) + 1d);
                        withBlock1.AddRow(true, true);
                        // Stores the block's final offset as the next block's start. For example,
                        // a property with no co-owners or tenants ends with offset 14, so the next
                        // filled column starts at row 14.
                        nextBaseRow = Conversions.ToInteger(rowIndex);
                    }
                }
            }

            // Once all property blocks are written, the arrears figure and the total
            // house-property income are written from their text boxes into bookmarks HP3a and
            // HP3b. Both use the bold-capable format.
            bookmarkNavigator.MoveToBookmark("HP3a");
            bookmarkNavigator.InsertText(txtArrearRent25B.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("HP3b");
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }

        /// <summary>
        /// Starts JSON validation through JsonValidationSW, passing the form code "7U" and an empty
        /// second argument.
        /// </summary>
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            var objJsonValidationSW = new JsonValidationSW();
            objJsonValidationSW.ITRSelection("7U", "");
        }

        /// <summary>
        /// Reads an ITR-7 JSON file and loads each schedule into the form through the Import*
        /// methods. The methods run in the order written here, so a later importer sees whatever
        /// controls the earlier ones have already filled.
        /// </summary>
        private void ImportFromJSon(string FileName)
        {
            var ITR7Data = new ITR7U_24MainJson();
            // The object created on the line above is replaced by the deserialized one. The file
            // is read whole into memory, and a file that does not fit ITR7U_24MainJson throws from
            // the serializer.
            ITR7Data = JsonConvert.DeserializeObject<ITR7U_24MainJson>(File.ReadAllText(FileName));
            // Only a missing ITR7 node is reported to the user. The ITR node above it is
            // dereferenced without a check, so it must be present in the file.
            if (Information.IsNothing(ITR7Data.ITR.ITR7))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-7 Json file.");
                return;
            }

            // The combo-box handler is detached before any schedule is loaded, so that setting the
            // return type during import does not run it. This method does not attach it again.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
            // ------------------Personal Information-----------------
            {
                // Each step copies ITR7 into a local variable, passes it by ref, and writes it
                // back. If an importer assigns a new object, that object is what all later
                // importers receive.
                var withBlock = ITR7Data.ITR.ITR7;
                ImportSchedulePartA_GEN1(ref withBlock);
                ITR7Data.ITR.ITR7 = withBlock;
            }

            {
                var withBlock1 = ITR7Data.ITR.ITR7;
                ImportSchedulePartA_Gen2(ref withBlock1);
                ITR7Data.ITR.ITR7 = withBlock1;
            }

            {
                var withBlock2 = ITR7Data.ITR.ITR7;
                ImportSchedule_I_J_K(ref withBlock2);
                ITR7Data.ITR.ITR7 = withBlock2;
            }

            {
                var withBlock3 = ITR7Data.ITR.ITR7;
                ImportSchedule_LA_ET_VC(ref withBlock3);
                ITR7Data.ITR.ITR7 = withBlock3;
            }

            {
                var withBlock4 = ITR7Data.ITR.ITR7;
                ImportSchedule_AI_ER_EC(ref withBlock4);
                ITR7Data.ITR.ITR7 = withBlock4;
            }

            {
                var withBlock5 = ITR7Data.ITR.ITR7;
                ImportScheduleIE_1_2_3_4(ref withBlock5);
                ITR7Data.ITR.ITR7 = withBlock5;
            }

            {
                var withBlock6 = ITR7Data.ITR.ITR7;
                ImportScheduleHP(ref withBlock6);
                ITR7Data.ITR.ITR7 = withBlock6;
            }

            {
                var withBlock7 = ITR7Data.ITR.ITR7;
                ImportScheduleCG(ref withBlock7);
                ITR7Data.ITR.ITR7 = withBlock7;
            }

            {
                var withBlock8 = ITR7Data.ITR.ITR7;
                ImportScheduleA(ref withBlock8);
                ITR7Data.ITR.ITR7 = withBlock8;
            }

            // Schedule R is imported only when the file contains it. The other schedules in the
            // sequence are passed on whatever the file holds.
            if (!Information.IsNothing(ITR7Data.ITR.ITR7.ITRScheduleR))
            {
                {
                    var withBlock9 = ITR7Data.ITR.ITR7;
                    ImportScheduleR(ref withBlock9);
                    ITR7Data.ITR.ITR7 = withBlock9;
                }
            }

            {
                var withBlock10 = ITR7Data.ITR.ITR7;
                ImportScheduleVDA(ref withBlock10);
                ITR7Data.ITR.ITR7 = withBlock10;
            }

            {
                var withBlock11 = ITR7Data.ITR.ITR7;
                ImportScheduleOS(ref withBlock11);
                ITR7Data.ITR.ITR7 = withBlock11;
            }

            {
                var withBlock12 = ITR7Data.ITR.ITR7;
                ImportScheduleOA(ref withBlock12);
                ITR7Data.ITR.ITR7 = withBlock12;
            }

            {
                var withBlock13 = ITR7Data.ITR.ITR7;
                ImportPatA_BS(ref withBlock13);
                ITR7Data.ITR.ITR7 = withBlock13;
            }

            {
                var withBlock14 = ITR7Data.ITR.ITR7;
                ImportScheduleBP(ref withBlock14);
                ITR7Data.ITR.ITR7 = withBlock14;
            }

            {
                var withBlock15 = ITR7Data.ITR.ITR7;
                ImportScheduleSI(ref withBlock15);
                ITR7Data.ITR.ITR7 = withBlock15;
            }

            {
                var withBlock16 = ITR7Data.ITR.ITR7;
                ImportSchedulePTI(ref withBlock16);
                ITR7Data.ITR.ITR7 = withBlock16;
            }

            {
                var withBlock17 = ITR7Data.ITR.ITR7;
                ImportSchedule115TD(ref withBlock17);
                ITR7Data.ITR.ITR7 = withBlock17;
            }

            // Like Schedule R, Schedule 115BBI is imported only when that node is present.
            if (!Information.IsNothing(ITR7Data.ITR.ITR7.Schedule115BBI))
            {
                {
                    var withBlock18 = ITR7Data.ITR.ITR7;
                    ImportSchedule115BBI(ref withBlock18);
                    ITR7Data.ITR.ITR7 = withBlock18;
                }

            }

            {
                var withBlock19 = ITR7Data.ITR.ITR7;
                ImportScheduleFSI(ref withBlock19);
                ITR7Data.ITR.ITR7 = withBlock19;
            }

            {
                var withBlock20 = ITR7Data.ITR.ITR7;
                ImportSchedule_TR1_FA(ref withBlock20);
                ITR7Data.ITR.ITR7 = withBlock20;
            }

            {
                var withBlock21 = ITR7Data.ITR.ITR7;
                ImportScheduleSH(ref withBlock21);
                ITR7Data.ITR.ITR7 = withBlock21;
            }

            {
                var withBlock22 = ITR7Data.ITR.ITR7;
                ImportScheduleBTI_BTII(ref withBlock22);
                ITR7Data.ITR.ITR7 = withBlock22;
            }

            {
                var withBlock23 = ITR7Data.ITR.ITR7;
                ImportSchedule_IT_TDS2_TDS3_TCS(ref withBlock23);
                ITR7Data.ITR.ITR7 = withBlock23;
            }

            {
                // Verification and the updated-return details are loaded after all income and tax
                // schedules.
                var withBlock24 = ITR7Data.ITR.ITR7;
                ImportVerification(ref withBlock24);
                ITR7Data.ITR.ITR7 = withBlock24;
            }

            {
                var withBlock25 = ITR7Data.ITR.ITR7;
                ImportITRU(ref withBlock25);
                ITR7Data.ITR.ITR7 = withBlock25;
            }

            // Schedule CYLA is the last step and runs only when the node exists. A file without it
            // leaves the importers above as the final writers to the form.
            if (!Information.IsNothing(ITR7Data.ITR.ITR7.ScheduleCYLA))
            {
                {
                    var withBlock26 = ITR7Data.ITR.ITR7;
                    ImportScheduleCYLA(ref withBlock26);
                    ITR7Data.ITR.ITR7 = withBlock26;
                }

            }
        }
    }
}
