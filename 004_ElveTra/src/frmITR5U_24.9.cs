/*
 * Fills a Word acknowledgement template for the ITR-5U return with values from this form, saves
 * it, and then either converts it to PDF or opens the saved file. The constructor wires up the
 * form's events and creates empty DataTables before the designer controls are built. F2 to F11 are
 * routed to the toolbar click handlers, so each shortcut runs exactly the same code as its picture
 * button. Editing any of the three loss text boxes recomputes the remaining-loss row of the
 * current-year set-off sheet. The AOP share box rejects values over 100.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Diagnostics;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using ElveTra.My;
using FarPoint.Win.Spread;
using Newtonsoft.Json;


namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            try
            {
                // A blank PAN stops the method before the cursor is changed or any file is
                // touched. The PAN also forms part of the output file name.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                    return;
                }
                Cursor = Cursors.WaitCursor;
                // Initialize the Document to be converted

                WordDocument doc = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);
                // The navigator keeps one current position: each MoveToBookmark selects a
                // bookmark, and the InsertText that follows writes at that spot. Each insert must
                // therefore come straight after its own move.
                BookmarksNavigator bName = new BookmarksNavigator(doc);

                // One shared format object (bold, 11 pt, Times New Roman) is applied to nearly
                // every inserted value.
                WCharacterFormat charFormatting = new WCharacterFormat(doc);

                charFormatting.Bold = true;
                charFormatting.FontSize = 11;
                charFormatting.FontName = "Times New Roman";
                //Move to Bookmark
                bName.MoveToBookmark("AY");
                //Insert Text in place of Bookmark
                bName.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("FY");
                //Insert Text in place of Bookmark
                bName.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("ReceivedWithanks");
     

                // Both the receiver name and the LastName bookmark get the organisation name, but
                // only this copy is trimmed.
                bName.InsertText(Strings.Trim(txtOrgName.Text)).ApplyCharacterFormat(charFormatting);
                //Move to Bookmark
                bName.MoveToBookmark("LastName");

                bName.InsertText(txtOrgName.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("FormNumber");

                // The form number is fixed text, and unlike most other values it gets no
                // ApplyCharacterFormat call.
                bName.InsertText("ITR-5U");

                bName.MoveToBookmark("Status");

                bName.InsertText(cboStatus.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("filed_us");

                bName.InsertText(cboReturnCode.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("eAckNo");

                bName.InsertText(txtITRUAck.Text).ApplyCharacterFormat(charFormatting);
                // Move to first Boookmark
                bName.MoveToBookmark("PAN1");
                // Set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(charFormatting);
                //Move to second place holder
                bName.MoveToBookmark("PAN2");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(charFormatting);
                //Move to Next third place holder
                bName.MoveToBookmark("PAN3");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN4");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN5");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("PAN6");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN7");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PAN8");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("PAN9");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(charFormatting);


                bName.MoveToBookmark("PAN10");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(charFormatting);



                bName.MoveToBookmark("FlatDoorBuilding");

                bName.InsertText(txtAddress1.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("NameOfPremises");

                bName.InsertText(txtAddress2.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("RoadStreet");

                bName.InsertText(txtAddress3.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("AreaLocality");

                bName.InsertText(txtAddress4.Text).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("TownCity");

                bName.InsertText(txtCity.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("State");
                bName.InsertText(cboState.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Country");
                bName.InsertText(cboCountry.Text).ApplyCharacterFormat(charFormatting);

                // Move to first Boookmark
                bName.MoveToBookmark("PIN1");
                // Set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(charFormatting);
                //Move to second place holder
                bName.MoveToBookmark("PIN2");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(charFormatting);
                //Move to Next third place holder
                bName.MoveToBookmark("PIN3");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PIN4");
                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("PIN5");

                //set Text for Bookmark
                bName.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(charFormatting);
                bName.MoveToBookmark("PIN6");
                //set text to the place holder
                bName.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(charFormatting);

                // Looks up the local host's addresses and keeps the last IPv4 one in the list. If
                // the machine has no IPv4 address, an empty string is inserted at the IPAddress
                // bookmark.
                string strIP = string.Empty;
                foreach (System.Net.IPAddress dd in System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList)
                {
                    if (dd.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strIP = dd.ToString();
                    }
                }

                bName.MoveToBookmark("AckDate");
                bName.InsertText(mskFormDate.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("IPAddress");
                bName.InsertText(strIP).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("AckPan");
                bName.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("VerifiedPerson");
                bName.InsertText(txtFullName.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1b");
                bName.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1b1");
                bName.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1e");
                // Conversion.Val turns a blank or non-numeric box into 0, so this bookmark shows
                // "0" rather than nothing. Ack1g and Ack1h work the same way, while Ack1b, Ack1b1,
                // Ack1f and Ack1i insert the raw text unchanged.
                bName.InsertText(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1f");
                bName.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1g");
                bName.InsertText(Conversion.Val(txtITRUNetAmtPayable.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1h");
                bName.InsertText(Conversion.Val(txtITRUTax140B.Text).ToString()).ApplyCharacterFormat(charFormatting);

                bName.MoveToBookmark("Ack1i");
                bName.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(charFormatting);



                //Save the document
                doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                // Launching the Saved Document

                if (chkPDF.Checked)
                {
                    // ConvertPDF receives the same path with no ".docx" extension. In this branch
                    // the Word file is not opened here; it stays saved on disk.
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    // Opens the saved .docx with whatever program the system has associated with
                    // that file type.
                    Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack20 AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }


                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // Errors from template loading, saving, PDF conversion or launching the file all
                // come here and are logged under this procedure name.
                string strProcName = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }
        private void picValidateXML_Click(object sender, EventArgs e)
        {
            JsonValidationSW jsonTool = new JsonValidationSW();
            // Validation is handed to JsonValidationSW with the return type "5U" and an empty
            // second argument.
            jsonTool.ITRSelection("5U", "");
        }

        /// <summary>
        /// Event handlers are attached and all DataTables are created before InitializeComponent.
        /// Any handler or code that touches these tables during setup therefore finds them empty,
        /// never null.
        /// </summary>
        public frmITR5U_24()
        {
            Load += frmITR5_Load;
            FormClosing += frmITR5_FormClosing;
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.frmITR516_KeyDown);
            dtAssesseeInfo = new DataTable();
            dtTaxDetails = new DataTable();
            blnBPSetOff = false;
            blnAutoCalculate = false;
            blnNonAck = false;
            dtLTCG_9dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtLTCG_2a = new DataTable();
            dtLTCG_Improve = new DataTable();
            dtSTCG_DeemedCG = new DataTable();
            dtSTCG_6FDed = new DataTable();
            dtSTCG_LandDed = new DataTable();
            dtSTCG_Land = new DataTable();
            dtSTCG_2a = new DataTable();
            dtPL_TR_OOR = new DataTable();
            dtPL_TR_ODE = new DataTable();
            dtPL_AOI = new DataTable();
            dtPL_OthEx = new DataTable();
            dtPL_BadD = new DataTable();
            dtPL_OthBadD = new DataTable();
            dtPL_44AE = new DataTable();
            dtBP_Exempt = new DataTable();
            dtBP_IncCredited = new DataTable();
            intM = 0;
            InitializeComponent();
            // The form is made a child of the main MDI window, so it opens inside that window
            // rather than as a separate top-level form.
            MdiParent = MyProject.Forms.frmMain;
        }

        private void frmITR5_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile objclsReturnFile = new clsReturnFile();
            // The assessee's File_No from the first row of dtAssesseeInfo is passed to ReadFile on
            // every close. The form relies on that table holding at least one row by this point,
            // because Rows[0] throws on an empty table.
            objclsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }


        private void frmITR516_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                // Every branch passes the original sender and key event arguments on to the
                // matching click handler.
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender),e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.Escape)
            {
                // Escape ends the whole application, not just this form, and it does so without
                // going through a normal form close.
                Microsoft.VisualBasic.CompilerServices.ProjectData.EndApp();
            }
        }
        // Scheduele Loss
        private void SchLossRemCYLA()
        {
            // Row 15 holds the loss still left after current-year set-off: the loss typed in the
            // text box minus the amount already set off in row 14 of the same column. Columns 2, 3
            // and 4 are house property, business and other-source losses. Example: HP loss 50000
            // with 20000 in cell [14,2] gives 30000 in cell [15,2].
            sprCurrYearSetoff_Sheet1.Cells[15, 2].Value = (Conversion.Val(txtHPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value)));
            sprCurrYearSetoff_Sheet1.Cells[15, 3].Value = (Conversion.Val(txtBPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value)));
            sprCurrYearSetoff_Sheet1.Cells[15, 4].Value = (Conversion.Val(txtOSLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value)));
        }
        private void txtHPLoss_TextChanged(object sender, EventArgs e)
        {
            // All three loss boxes recompute all three columns, not only the one that changed.
            SchLossRemCYLA();
        }

        private void txtBPLoss_TextChanged(object sender, EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void txtOSLoss_TextChanged(object sender, EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void mskShareAOP_TextChanged(object sender, EventArgs e)
        {
            // Val reads the leading number, so 100 is accepted and 100.5 is rejected. Clearing the
            // box fires this handler again, but Val("") is 0, so the check passes and the handler
            // does not loop.
            if (Conversion.Val(mskShareAOP.Text) > 100)
            {
                MessageBox.Show("Percentage should be less than or equal to 100");
                mskShareAOP.Text = "";
            }
        }
    }

}
