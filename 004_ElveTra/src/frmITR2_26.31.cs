/*
 * Fills a Word template with the assessee's details to produce an acknowledgement document, saves
 * the return to a file under a shared data folder, and keeps the on-screen grids, text boxes and
 * totals in step while the user edits. Grid handlers feed one another. Detail grids sum into
 * button cells on the STCG grid, and those writes trigger CalculateTotalCG unless blnLoadFormITR
 * is set. The set-off grid pushes its column 9 results into the current-year set-off grid and
 * several text boxes. Many small handlers record the grid last touched in the shared field
 * TPITRMod1.activeSpread, or widen and shrink a schedule grid on Enter and Leave through
 * TPITRMod1. Several combo handlers split a chosen "code - text" entry across two cells.
 */
using System;
using System.Diagnostics;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO.DLS;
using Microsoft.VisualBasic.FileIO;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
  #region Generate ITR-V word format
         /// <summary>
         /// Builds the acknowledgement document by filling named bookmarks in the template, saves
         /// it as a .docx under ITRWord, and then either converts it to PDF or opens it. The output
         /// name comes from txtPAN.Text and TPITRMod1.strAY, so a repeated run for the same PAN and
         /// AY targets the same file name.
         /// </summary>
         private void ITR_V_Word()
        {
            string strPath = Application.StartupPath + @"\Report\ITR-V";
            string PIAddress = string.Empty; string HostName;
            // CompareString with false is an ordinal, case-sensitive comparison, and it is made
            // against "". Only an exactly empty PAN stops the method; a PAN made only of spaces
            // passes this check.
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            // The wait cursor stays on until the last line of the method sets it back to Default.
            this.Cursor = Cursors.WaitCursor;
            // The template is read from Report\ITR-V under the application folder and parsed as
            // Docx. The bookmark names used below are looked up in this document.
            WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR-V", Syncfusion.DocIO.FormatType.Docx);
            BookmarksNavigator bn = new BookmarksNavigator(doc);

            Syncfusion.DocIO.DLS.WCharacterFormat cf = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
            Syncfusion.DocIO.DLS.WCharacterFormat cf1 = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);

            // cf is the single format passed to every ApplyCharacterFormat call below, so every
            // inserted value appears in 9 pt bold Times New Roman.
            cf.Bold = true;
                cf.FontSize = 9;
                cf.FontName = "Times New Roman";

                string strName;
                // The name joins first, middle and last with single spaces and skips empty parts.
                // For example, "A", "" and "C" give "A C" rather than "A  C".
                strName = txtFirstName.Text;
                if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
                {
                    strName = strName + " " + txtMiddleName.Text;
                }
                if (Operators.CompareString(txtLastName.Text, "", false) != 0)
                {
                    strName = strName + " " + txtLastName.Text;
                }


            System.Net.IPHostEntry host;
            HostName = "";
            // Only IPv4 addresses of the local host are kept, and each one found overwrites
            // PIAddress. The last IPv4 entry in AddressList therefore wins. If there is none,
            // PIAddress stays empty and the PiSourceAddress bookmark receives empty text.
            HostName = System.Net.Dns.GetHostName();
            host = System.Net.Dns.GetHostEntry(HostName);
            foreach (System.Net.IPAddress ip in host.AddressList)
            {
                if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                {
                    string ip1;
                    ip1 = System.Convert.ToString(ip);
                    PIAddress = ip1;
                }

            }

            // Each pair below moves the navigator to a bookmark by name and inserts text there.
            // The order of the pairs does not matter, because each MoveToBookmark call repositions
            // the navigator independently.
            bn.MoveToBookmark("PIName");
            bn.InsertText(strName).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("AY");
            bn.InsertText(TPITRMod1.strAY).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIPAN");
            bn.InsertText(txtPAN.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIFilled");
            bn.InsertText(cboReturnCode.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIFormNo");
            // The form number is a fixed literal and is not read from any control.
            bn.InsertText("ITR - 2").ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            // The receipt number is written twice, here and again at PIVAckNo.
            bn.MoveToBookmark("PIAckNo");
            bn.InsertText(txtReceiptNo.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIVName");
            bn.InsertText(txtFullName.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PISon");
            bn.InsertText(txtFatherName.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIVAckNo");
            bn.InsertText(txtReceiptNo.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIVCapacity");
            bn.InsertText(cboCapacity.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PIVACCNo");
            bn.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            // DateAndTime.DateString is the current system date as text in MM-dd-yyyy form, not a
            // date taken from the form.
            bn.MoveToBookmark("PIDtOfSubmission");
            bn.InsertText(DateAndTime.DateString).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            bn.MoveToBookmark("PiSourceAddress");
            bn.InsertText(PIAddress).ApplyCharacterFormat((Syncfusion.DocIO.DLS.WCharacterFormat)cf);

            // For PAN "P1" and AY "Y1", the file is saved as ITRWord\ITR-V-P1 AY Y1.docx under the
            // application folder.
            doc.Save(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                // ConvertPDF receives the same path without the .docx extension.
                TPITRMod1.ConvertPDF((Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString()));
            }
            else 
            {
                // Process.Start on a .docx path opens the file in whatever program the shell
                // associates with that extension.
                Process.Start(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            this.Cursor = Cursors.Default;
        }
#endregion

        #region Save and validation
       /// <summary>
       /// Writes the return to a file whose name encodes the ITR name, the assessee number, the AY
       /// and the return type. It optionally stores the same file in the database and then marks
       /// the form as saved. Any exception is logged through ClsError and does not reach the
       /// caller.
       /// </summary>
       private void PicSave_Click(object sender, EventArgs e)
       {
            try
            {
                // blnSaveReturn is set before any check, so it is already true even when the
                // method returns early on an empty DBPath.
                blnSaveReturn = true;

                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                    return;
                }

                string folderPath, path;

                // The return type adds a one-letter suffix to the AY: "R" for Revised, "I" for
                // Rectification and "D" for the defective-return choice; any other type adds
                // nothing. For ITR name N, assessee 7 and AY Y, a revised return goes to
                // DBPath\ITR\N 7 YR. Note that the path has no extension.
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    path = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    path = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    path = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
                }
                else
                {
                    path = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
                }

                folderPath = TPITRMod1.DBPath + @"\ITR";

                // The ITR subfolder is created on first save so that the file write has a target
                // folder.
                if (!System.IO.Directory.Exists(folderPath))
                {
                    System.IO.Directory.CreateDirectory(folderPath);
                }

                // An existing file for the same name and type is removed first, so GenerateJson
                // writes a fresh file instead of finding an old one in place.
                if (System.IO.File.Exists(path))
                {
                    System.IO.File.Delete(path);
                }

                // Generate the JSON file
                if (!GenerateJson(path))
                {
                    // If generation fails, show an error message
                    TPITRMod1.ShowErrorMessage("");
                }

                // Save the JSON file to the database if the option is enabled
                if (TPITRMod1.blnSaveinDB)
                {
                    // This runs after GenerateJson whatever it returned, and passes "ITR2"
                    // together with the same path.
                    clsSaveXMLtoDB objSaveFile = new clsSaveXMLtoDB();
                    objSaveFile.savefilestoDB("ITR2", path);
                }
                // The red "Form Saved" label is set only when every step above has completed
                // without an exception.
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;

            }
            catch (Exception ex)
            {
                // The logged function name is a fixed string that is passed by reference to
                // LogError. ReportErrors is then called to show the logged errors.
                string vstrFuncName;
                vstrFuncName = "frmITR3 - PicSave_Click";
                ClsError.LogError(ref vstrFuncName);
                ClsError.ReportErrors();
            }
       }
       /// <summary>
       /// After a combo selection, a "code - text" entry is split at its hyphens: the trimmed first
       /// part stays in column 2 and the trimmed second part goes to column 3. For example, "12 -
       /// Rent" gives "12" and "Rent", and "12-a-b" gives "12" and "a". Text without a hyphen is
       /// left as it is.
       /// </summary>
       private void sprOs2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
       {
           string strCode="";
           
                if(sprOS2_Sheet1.Cells[e.Row,2].Text.Contains("-"))
                {
                    strCode = sprOS2_Sheet1.Cells[e.Row,2].Text;
                    sprOS2_Sheet1.Cells[e.Row,2].Text = Strings.Trim(Strings.Split(strCode,"-",-1,CompareMethod.Binary)[0]);
                    sprOS2_Sheet1.Cells[e.Row,3].Text = Strings.Trim(Strings.Split(strCode, "-", -1, CompareMethod.Binary)[1]);
                }
        }
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation(0);
        }

        private void picValidateXML_Click(object sender, EventArgs e)
        {
            JsonValidationSW objValidJSON = new JsonValidationSW();
            objValidJSON.ITRSelection("2", "");
        }
        #endregion
        /// <summary>
        /// Copies the set-off results in column 9 into the current-year set-off grid, the
        /// capital-gains text boxes and the loss grid. This happens after CGIntraSetoff has
        /// recomputed them, unless manual editing is ticked.
        /// </summary>
        private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
        {
           
                // When chkEditGCSetoff is checked, CGIntraSetoff is skipped and the values in
                // column 9 are copied as they stand.
                if (!chkEditGCSetoff.Checked)
                {
                    CGIntraSetoff();
                }
                // Source rows 1 to 6 of column 9 map to rows 3 to 8 of column 1 in
                // sprCurrYearSetoff, which is an offset of two rows. Val turns empty or
                // non-numeric cells into 0.
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value);
                sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);
                sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value);
                // Rows 1, 2, 3 and 5 are shown as their raw cell text. Rows 4, 6 and 7 pass
                // through Val first, so an empty cell there shows as 0.
                txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
                txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
                txtSTCGAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
                txtSTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
                txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);
                txtLTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
                txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value));
                // Loss-grid row 10 takes row 8 of the set-off grid: column 3 gets the sum of
                // columns 3 to 6, and column 4 gets the sum of columns 7 and 8. AddObject adds the
                // cell objects with VB addition rules.
                sprBfCfLosses_Sheet1.Cells[10, 3].Value = Operators.AddObject(Operators.AddObject(Operators.AddObject(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value, sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value), sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value), sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value);
                sprBfCfLosses_Sheet1.Cells[10, 4].Value = Operators.AddObject(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value, sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value);
        }
        private void txtTotalDonations_TextChanged(object sender, EventArgs e)
        {
            // The 80G amount mirrors the total donations text exactly, so every edit to the total
            // is copied over at once.
            txt80GAmt.Text = txtTotalDonations.Text;
        }
        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross agricultural income is net income minus expenditure minus the unabsorbed
            // amount, clamped at zero. For example, 100000 − 30000 − 80000 = −10000, which becomes
            // 0. The figure is only recomputed when the net income box changes, not when the other
            // two boxes change.
            txtGrossAgri.Text = Conversions.ToString((Conversion.Val(txtNetAgriIncome.Text) - Conversion.Val(txtExpenditureIncome.Text)) - Conversion.Val(txtUnabsorbedAgriIncome.Text));
            if (Conversion.Val(txtGrossAgri.Text) < 0.0)
            {
                txtGrossAgri.Text = Conversions.ToString(0);
            }
        }
        private void sprSTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Row 46 opens the panel for the first STCG detail grid and row 53 opens the panel for
            // the second. Buttons on other rows do nothing here.
            switch(e.Row)
            {
                case 46:
                    pnlSTCG1.BringToFront();
                    pnlSTCG1.Visible = true;
                    pnlSTCG1.Location = new Point(158, 507);
                    pnlSTCG1.Size = new Size(800, 200);
                    break;
                case 53:
                    
                    pnlSTCG2.BringToFront();
                    pnlSTCG2.Visible = true;
                    pnlSTCG2.Location = new Point(10, 380);
                    pnlSTCG2.Size = new Size(927, 200);
                    break;
               
            }
        }

        private void sprSTCG_Change(object sender, ChangeEventArgs e)
        {
            // blnLoadFormITR suppresses the recalculation while the form is being filled during
            // loading.
            if(!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        /// <summary>
        /// The panel is hidden, and then sprSTCG1_Change is called directly with null arguments.
        /// That handler does not read its arguments.
        /// </summary>
        private void btnSTCG1_Click(object sender, EventArgs e)
        {
            pnlSTCG1.Visible = false;
            sprSTCG1_Change(null, null);
        }

        private void btnSTCG2_Click(object sender, EventArgs e)
        {
            // The detail total is recomputed first, so txtSTCGNotChargeableToTaxDTAA already holds
            // the new value when it is copied into the button cell on row 53. sprSTCG_Change then
            // runs the total recalculation.
            sprSTCG2_Change(null, null);

            ButtonCellType button1 = new ButtonCellType();

            pnlSTCG2.Visible = false;
            button1.Text=txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[53, 4].CellType = button1;
            sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            sprSTCG_Change(null, null);
        }

        private void sprSTCG1_Advance(object sender, AdvanceEventArgs e)
        {
            // When the user advances forward past the end of the detail grid, a new row is
            // appended so entry can continue.
            if (e.AdvanceNext)
            {
                sprSTCG1_Sheet1.RowCount++;
            }
        }

        private void sprSTCG2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSTCG2_Sheet1.RowCount++;
            }
        }

        /// <summary>
        /// Sums column 4 of the first detail grid into a button cell at row 46, column 4 of the
        /// STCG grid. The cell's value holds the number and the button text shows it. It then
        /// triggers the STCG recalculation.
        /// </summary>
        private void sprSTCG1_Change(object sender, ChangeEventArgs e)
        {
            ButtonCellType button1 = new ButtonCellType();
            double dblSTCG=0;
            // Rows are read from 0 up to NonEmptyRowCount − 1, and Val counts an empty cell as 0.
            for(int i=0;i<=sprSTCG1_Sheet1.NonEmptyRowCount-1;i++)
            {
                dblSTCG = dblSTCG + Conversion.Val(sprSTCG1_Sheet1.Cells[i,4].Value);
            }
            button1.Text = Conversions.ToString(dblSTCG);
            sprSTCG_Sheet1.Cells[46, 4].CellType = button1;
            sprSTCG_Sheet1.Cells[46, 4].Value = dblSTCG;
            sprSTCG_Change(null, null);
        }

        /// <summary>
        /// Sums column 0 of the second detail grid and rounds the result to a whole number. It then
        /// subtracts the special-rate amount to get the portion not chargeable. Math.Round here
        /// rounds halves to even, so 2.5 gives 2. For example, 1000.4 + 2000.3 = 3000.7, which
        /// rounds to 3001; with a special-rate amount of 1200, the not-chargeable amount is 1801.
        /// </summary>
        private void sprSTCG2_Change(object sender, ChangeEventArgs e)
        {
            double dblSTCG = 0;
            for (int i = 0; i <= sprSTCG2_Sheet1.NonEmptyRowCount - 1; i++)
            {
                dblSTCG = dblSTCG + Conversion.Val(sprSTCG2_Sheet1.Cells[i, 0].Value);
            }
            txtTotalSTCGDTAA.Text = Conversions.ToString(Math.Round(dblSTCG,0));
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
        }

        /// <summary>
        /// The tenant group toggles on each click. Showing it also hides the co-owner property
        /// group, so only one of the two is displayed at a time.
        /// </summary>
        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            if(grbTenant.Visible==false)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(11, 56);
                grbTenant.BringToFront();
                grbTenant.Size = new Size(700, 200);
                grbCoOwnProperty.Visible = false;
            }
            else
            {
                grbTenant.Visible = false;
            }
        }

        /// <summary>
        /// Each MouseDown handler of this kind stores its grid in the shared TPITRMod1.activeSpread
        /// field, so that field always names the grid clicked most recently.
        /// </summary>
        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprSTCG1_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG1;
        }

        private void sprSTCG2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG2;
        }

        private void sprDeduct7_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct7;
        }

        private void sprDeduct8_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strCode="";
           
                // Uses the same hyphen split as the sprOS2 handler, with the code kept in column 2
                // and the text moved to column 3.
                if(sprDeduct8_Sheet1.Cells[e.Row,2].Text.Contains("-"))
                {
                    strCode = sprDeduct8_Sheet1.Cells[e.Row,2].Text;
                    sprDeduct8_Sheet1.Cells[e.Row,2].Text = Strings.Trim(Strings.Split(strCode,"-",-1,CompareMethod.Binary)[0]);
                    sprDeduct8_Sheet1.Cells[e.Row,3].Text = Strings.Trim(Strings.Split(strCode, "-", -1, CompareMethod.Binary)[1]);
                }
        }

        private void sprDeduct8_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct8;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        private void sprLTCG_Change(object sender, ChangeEventArgs e)
        {
            if(!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        /// <summary>
        /// Rows 57 and 63 open their detail panels. A button on any other row moves grbITRDetails
        /// onto TabPage15, shows it and stores that row's column 2 Tag in ITRDetailsTag before
        /// calling ITRDetailsSheet.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            switch(e.Row)
            {
                case 57:
                   
                    pnlLTCG7.Location = new Point(10, 350);
                    pnlLTCG7.Visible = true;
                    pnlLTCG7.BringToFront();
                    pnlLTCG7.Size = new Size(1000, 250);
                    sprDeduct7.Size = new Size(800, 200);
                    
                    break;
                case 63:
                    
                    pnlLTCG8.Location = new Point(10, 350);
                    pnlLTCG8.Visible = true;
                    pnlLTCG8.BringToFront();
                    pnlLTCG8.Size = new Size(1000, 250);
                    break;
                default:
                    
                    TabPage15.Controls.Add(grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;

                    // ITRDetailsTag is assigned before ITRDetailsSheet is called, so the call sees
                    // the tag of the row that was just clicked.
                    ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row,2].Tag);
                    ITRDetailsSheet();
                    break;
            }
        }

        private void sprLTCG_MouseEnter(object sender, EventArgs e)
        {
            // Hovering over the grid enlarges it to 700 pixels high; no handler here restores the
            // earlier height.
            sprLTCG.Height = 700;
        }

        private void sprSTCG_MouseEnter(object sender, EventArgs e)
        {
            sprSTCG.Height = 700;
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // With ChkuploadITR ticked, the online upload form is shown and brought to the front.
            // Otherwise TPITRMod1.DITLogin handles the upload.
            if(ChkuploadITR.Checked)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }
        #region spread Double "+" fix
        /// <summary>
        /// Each schedule grid in this region is passed to MaximiseSpread when it gains focus and to
        /// MinimisedSprad when it loses focus, so the two calls always come in pairs per grid.
        /// </summary>
        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSchITR2FAA);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAC);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strCode;
            // For this schedule the code stays in column 0 and the text after the hyphen goes to
            // column 1.
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCode = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCode, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCode, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAG);
        }
        #endregion
        private void spr80GA_CellClick(object sender, CellClickEventArgs e)
        {

        }

        private void sprSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalary;
        }

        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprMinorIncome;
        }

        /// <summary>
        /// This grid becomes the active one on mouse move, not on mouse down, so merely hovering
        /// over it changes TPITRMod1.activeSpread.
        /// </summary>
        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Only a selection in column 10 is handled. The text after the first hyphen goes into
            // column 11, column 10 keeps its full text, and an entry without a hyphen clears
            // column 11.
            if (e.Column == 10)
            {
                string strSPVType;
                strSPVType = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (strSPVType.Contains("-"))
                {

                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(strSPVType, "-", -1, CompareMethod.Binary)[1]);
                }
                else
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }
                // A Tab keystroke is sent to the active window to move focus on after the choice
                // is made.
                SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }
    }
}
