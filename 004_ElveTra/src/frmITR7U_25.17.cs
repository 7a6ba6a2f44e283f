/*
 * Fills the house-property table of a Word report from the form's grids, and loads an ITR-7 return
 * from a JSON file into the form. WordHP walks the columns of the house-property sheet and, for
 * each one with an address, appends a block of rows to table 54 of the first section, pulling
 * co-owner and tenant rows whose first column matches the property number. It then writes two text
 * boxes into the HP3a and HP3b bookmarks. The import button clears the form, then runs
 * ImportFromJSon, which deserializes the file, checks for an ITR7 node, and passes that object by
 * reference through a fixed series of schedule importers. Three of those importers run only when
 * their schedule is present.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;
using Newtonsoft.Json;
using System.Security.Policy;
using System.IO;
using System.IO.Compression;
using Microsoft.Office.Interop.Word;
using OpenQA.Selenium.Support.Extensions;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using OpenQA.Selenium.Interactions;
using mshtml;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The three Syncfusion objects come in by ref from the caller. characterformat is applied
        /// to grid values and the per-property heading, and characterformatnonbold to the fixed
        /// label text.
        /// </summary>
        private void WordHP(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document, ref WCharacterFormat characterformatnonbold)
        {
            // intcnt is the block start for the next property. It is 0 for the first property, so
            // that property's heading goes into row 0 of the table; after each block it takes the
            // block's final offset.
            var intcnt = 0;
            int i;
            var dblCurrentrow = 0;
            // currentrow is the offset inside the current block, kept as a string and converted to
            // double on every use. Each cell address is Math.Round(dblCurrentrow + offset), so
            // with a block start of 0 and an offset of 3 the cell lands in row 3.
            var currentrow = Conversions.ToString(0);
            // Each sheet column from 1 upward is one property; column 0 is never read. With
            // NonEmptyColumnCount = 3, loopTo is 2, so columns 1 and 2 are processed.
            var loopTo = Conversions.ToInteger(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (i = 1; i <= loopTo; i++)
            {
                // A property is written only when its row-0 cell (the address) is non-empty;
                // columns with a blank address add no rows to the table.
                if (string.Compare(sprHouseProperty_Sheet1.Cells[0, i].Text, "", false) != 0)
                {
                    // The block start comes from intcnt and the offset restarts at 0, so every row
                    // written below is relative to this start.
                    dblCurrentrow = intcnt;
                    currentrow = Conversions.ToString(0);
                    // Fetched anew per property, but always the same table 54 of section 0, so all
                    // properties append to one table. The document must already hold that table
                    // with at least one row of four cells for the first heading.
                    IWTable table = document.Sections[0].Tables[54];

                    // Row 1
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("Property " + i).ApplyCharacterFormat(characterformat);
                    // The recurring pattern is to advance the offset and then AddRow, so the row
                    // being addressed exists before text is appended to its cells. For the first
                    // property, the heading is in row 0 and the address row becomes row 1.
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 2
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 2 combines state and PIN from grid rows 2 and 3 into one cell, separated
                    // by a comma.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, i].Text + "," + sprHouseProperty_Sheet1.Cells[3, i].Text).ApplyCharacterFormat(characterformat);
                    // Grid row 4 is converted with Conversions.ToBoolean, so the text must be
                    // convertible, such as "True", "False" or a number. Any other text throws.
                    // Both branches write the same label and differ only in Yes or No.
                    if (Conversions.ToBoolean(sprHouseProperty_Sheet1.Cells[4, i].Text))
                    {
                        ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText("Yes").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(characterformatnonbold);
                        ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText("No").ApplyCharacterFormat(characterformat);
                    }

                    // Row 3
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 3 holds the share percentage from grid row 5.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 4
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 4 is a header of four labels for the co-owner rows that follow.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(characterformatnonbold);
                    // This row is added ahead of time for the first matching co-owner.
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    table.AddRow(true, true);
                    // Every non-empty row of the co-owner sheet is scanned for each property, so
                    // co-owners may appear in any order in that sheet.
                    var loopTo1 = Conversions.ToInteger(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo1; j++)
                    {
                        // Column 0 of the co-owner sheet holds the property number, compared
                        // numerically with the column index i. Text that is not numeric throws
                        // here.
                        if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text) == i)
                        {
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                            // After each matched co-owner the offset advances and a fresh row is
                            // added. The last added row is left empty, because Row 5 advances once
                            // more before writing.
                            currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                            table.AddRow(true, true);
                        }
                    }

                    // Row 5
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 5 shows the let-out value from grid row 6.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("if let out").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, i].Text).ApplyCharacterFormat(characterformat);
                    // This row is added ahead of time for the first matching tenant, and Row 6
                    // reuses it if no tenant matches.
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    table.AddRow(true, true);
                    // Tenants are matched to the property the same way as co-owners, by a numeric
                    // property number in column 0.
                    var loopTo2 = Conversions.ToInteger(sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo2; j++)
                    {
                        // Each matching tenant gets a row with its name and PAN beside their
                        // labels. Non-numeric text in column 0 throws.
                        if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[j, 0].Text) == i)
                        {
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(characterformatnonbold);
                            ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                            // After each tenant the offset advances and a row is added. Row 6
                            // writes into that latest row without advancing, so no blank row
                            // separates tenants from the rent figures.
                            currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                            table.AddRow(true, true);
                        }
                    }

                    // Row 6
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 7
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // From here each pair of figures takes one row. Grid rows 9 to 19 map in order
                    // onto labels A to K, and grid rows 7 and 8 are not written to this table.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 8
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 8 holds the annual value (E) and the owned-property annual value (F)
                    // from grid rows 13 and 14.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 9
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 9 holds the 30% figure and the interest on borrowed capital from grid
                    // rows 15 and 16.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 10
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 10 holds the total of G and H and the arrears figure from grid rows 17
                    // and 18.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("I. Total (g + h)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, i].Text).ApplyCharacterFormat(characterformat);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 2]).AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 3]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, i].Text).ApplyCharacterFormat(characterformat);

                    // Row 11
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // Row 11 holds only the income figure from grid row 19, in the first two
                    // cells.
                    table.AddRow(true, true);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 0]).AddParagraph().AppendText("K. Income from house property(I-J)").ApplyCharacterFormat(characterformatnonbold);
                    ((WTextBody)table[(int)Math.Round(dblCurrentrow + Conversions.ToDouble(currentrow)), 1]).AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, i].Text).ApplyCharacterFormat(characterformat);

                    // Write last row
                    currentrow = Conversions.ToString(Conversions.ToDouble(currentrow) + 1);
                    // One more row is appended after the block. With no co-owners and no tenants
                    // the offset reaches 13 here, and that value is what intcnt takes.
                    table.AddRow(true, true);

                    // Set new pos
                    intcnt = Conversions.ToInteger(currentrow);
                }
            }

            // HP3A
            bookmarkNavigator.MoveToBookmark("HP3a");
            // The summary figures go to named bookmarks rather than the table. MoveToBookmark must
            // find HP3a before InsertText writes at that position.
            bookmarkNavigator.InsertText(txtArrearRent25B.Text).ApplyCharacterFormat(characterformat);

            // HP3B
            bookmarkNavigator.MoveToBookmark("HP3b");
            // Same as above for HP3b, filled from the house-property income text box.
            bookmarkNavigator.InsertText(txtHousePropIncome.Text).ApplyCharacterFormat(characterformat);
        }

        /// <summary>
        /// Validation is handed off entirely to JsonValidationSW with the form code "7U". Nothing
        /// it returns is checked here.
        /// </summary>
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // A new validator is created on each click, so nothing carries over between clicks.
            var objValidateJSon = new JsonValidationSW();
            objValidateJSon.ITRSelection("7U", "");
        }

        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                // The dialog offers only .json files, and DefaultExt adds that extension when the
                // typed name has none.
                var OpenFileDialog1 = new OpenFileDialog();
                OpenFileDialog1.DefaultExt = ".json";
                OpenFileDialog1.Filter = "json File (*.json)|*.json";
                // Cancelling returns before ClearForm, so the data already on the form is left as
                // it was.
                if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
                    return;
                // The form is cleared before importing, so values from earlier data cannot mix
                // with the imported file.
                ClearForm();
                // If the file has no ITR7 node, ImportFromJSon shows a message and returns
                // normally. The lines below then still run on a cleared form.
                ImportFromJSon(OpenFileDialog1.FileName);
                // The label and the visible save button record that the current data came from a
                // JSON import.
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                this.Cursor = Cursors.Default;
                btnSaveToComputation.Visible = true;
            }
            catch (Exception ex)
            {
                // Any exception from the dialog, file read, deserialization or a schedule importer
                // ends up here. The label and save button are then left unchanged.
                ProjectData.SetProjectError(ex);
                // This name is passed by ref to the logger to identify where the error was raised.
                string strProcName = "frmITR7 - PicImportXML_Click";
                ClsError.LogError(ref strProcName);
                // ReportErrors is called after LogError, and the project error is cleared last so
                // it does not linger for later handlers.
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Errors are not caught here; they propagate to the click handler's catch.
        /// </summary>
        private void ImportFromJSon(string FileName)
        {
            var objJson = new ITR7U_25MainJson();
            // The whole file is read and deserialized at once, replacing the instance created on
            // the line above. A file without an ITR node leaves objJson.ITR null, and the check
            // below then throws.
            objJson = JsonConvert.DeserializeObject<ITR7U_25MainJson>(File.ReadAllText(FileName));
            // Information.IsNothing tests for null, so a return for another form type stops here
            // with a message before any importer runs.
            if (Information.IsNothing(objJson.ITR.ITR7))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-7 Json file.");
                return;
            }

            // The return-type combo's change handler is detached before importing, so setting that
            // combo while importing does not run it.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
            // Each importer takes the ITR7 object by ref and the result is written back to
            // objJson, so if an importer replaces the object, the next one sees the replacement.
            // General information is imported first.
            var argobjJson = objJson.ITR.ITR7;
            this.ImportSchedulePartA_GEN1(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            // The same copy, call and write-back pattern repeats for every schedule below, in this
            // fixed order.
            this.ImportSchedulePartA_Gen2(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule_I_J_K(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule_LA_ET_VC(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule_AI_ER_EC(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleIE_1_2_3_4(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            // The house-property schedule is imported here, between the income and capital-gains
            // importers.
            this.ImportScheduleHP(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleCG(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleA(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            // Schedule R is optional in the file, and its importer runs only when the node is not
            // null.
            if (Information.IsNothing(objJson.ITR.ITR7.ITRScheduleR))
            {
            }
            else
            {
                argobjJson = objJson.ITR.ITR7;
                this.ImportScheduleR(ref argobjJson);
                objJson.ITR.ITR7 = argobjJson;
            }

            argobjJson = objJson.ITR.ITR7;
            // The VDA, OS and OA importers run unconditionally, so they must cope with their nodes
            // as the file provides them.
            this.ImportScheduleVDA(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleOS(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleOA(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            // The balance sheet and business-profit schedules are imported next, followed by SI,
            // PTI and 115TD.
            this.ImportPatA_BS(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleBP(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleSI(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedulePTI(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule115TD(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            // Schedule 115BBI is likewise imported only when present in the file.
            if (Information.IsNothing(objJson.ITR.ITR7.Schedule115BBI))
            {
            }
            else
            {
                argobjJson = objJson.ITR.ITR7;
                this.ImportSchedule115BBI(ref argobjJson);
                objJson.ITR.ITR7 = argobjJson;
            }

            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleFSI(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule_TR1_FA(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            // The SH, BTI/BTII and tax-payment importers follow, with verification imported after
            // the tax schedules.
            this.ImportScheduleSH(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportScheduleBTI_BTII(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportSchedule_IT_TDS2_TDS3_TCS(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            this.ImportVerification(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            argobjJson = objJson.ITR.ITR7;
            // The updated-return details are imported near the end, after verification.
            this.ImportITRU(ref argobjJson);
            objJson.ITR.ITR7 = argobjJson;
            // Schedule CYLA is imported last, and only when the node exists.
            if (Information.IsNothing(objJson.ITR.ITR7.ScheduleCYLA))
            {
            }
            else
            {
                argobjJson = objJson.ITR.ITR7;
                this.ImportScheduleCYLA(ref argobjJson);
                objJson.ITR.ITR7 = argobjJson;
            }
        }
    }
}
