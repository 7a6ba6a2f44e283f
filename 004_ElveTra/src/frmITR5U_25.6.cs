/*
 * Part of the ITR-5U return form. It fills a Word acknowledgement template from the form's
 * controls and saves it. It also wires the form's load, closing and key events, and keeps a few
 * derived values in step as the user types. The acknowledgement handler loads a .docx template and
 * walks a bookmark navigator through named bookmarks, inserting control text with one shared bold
 * character format; it then saves the file under the PAN and either opens it or passes it on for
 * PDF conversion. Function keys F2 to F11 call the same click handlers as the toolbar pictures,
 * and the three loss text boxes recompute the remaining-loss row of the current-year set-off grid
 * on every change.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Builds the acknowledgement document. Control leaves in one of three ways: an empty PAN
        /// stops with a message before any work, a successful run saves and then opens or converts
        /// the file, and any exception is caught and reported under this handler's name.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            try
            {
                // This check runs before the cursor changes, so the early return leaves the cursor
                // as it was.
                if (txtPAN.Text == "")
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                    return;
                }

                this.Cursor = Cursors.WaitCursor;

                // The template is read from the Report folder under the program's start-up
                // directory. Edits stay in memory until Save writes a copy under ITRWord, so the
                // template itself is not rewritten.
                WordDocument wordDocument = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);
                BookmarksNavigator Navigator = new BookmarksNavigator(wordDocument);
                // One format object is reused for every insert, so values come out bold, 11 point
                // Times New Roman. The form number is the only insert that does not apply this
                // format.
                var characterFormat = new WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";
                // Each value is written by first moving the navigator to a named bookmark and then
                // inserting text there, so each pair of lines must stay together and in this
                // order.
                Navigator.MoveToBookmark("AY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("ReceivedWithanks");
                Navigator.InsertText(Strings.Trim(txtOrgName.Text)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("LastName");
                Navigator.InsertText(txtOrgName.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FormNumber");
                Navigator.InsertText("ITR-5U");
                Navigator.MoveToBookmark("Status");
                Navigator.InsertText(cboStatus.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("filed_us");
                Navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("eAckNo");
                Navigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN1");
                // The PAN is spread one character per bookmark, PAN1 to PAN10. Strings.Mid is
                // 1-based and returns an empty string past the end of the text, so a
                // seven-character entry fills PAN1 to PAN7 and leaves the rest blank instead of
                // throwing.
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN2");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN3");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN4");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN5");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN6");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN7");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN8");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN9");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN10");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FlatDoorBuilding");
                Navigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("NameOfPremises");
                Navigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("RoadStreet");
                Navigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("AreaLocality");
                Navigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("TownCity");
                Navigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("State");
                Navigator.InsertText(cboState.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Country");
                Navigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN1");
                // The PIN code is split the same way across the six bookmarks PIN1 to PIN6; any
                // characters beyond the sixth are not written.
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN2");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN3");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN4");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN5");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN6");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                // Looks up an IPv4 address of this machine for the IPAddress bookmark. The loop
                // does not stop at the first match, so with several IPv4 addresses the last one
                // listed is used; with none, an empty string is inserted.
                string ipAddress = string.Empty;
                var strHostName = Dns.GetHostName();
                foreach (var ip in Dns.GetHostEntry(strHostName).AddressList)
                {
                    if (ip.AddressFamily == AddressFamily.InterNetwork)
                    {
                        ipAddress = ip.ToString();
                    }
                }

                Navigator.MoveToBookmark("AckDate");
                Navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("IPAddress");
                Navigator.InsertText(ipAddress).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("AckPan");
                Navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("VerifiedPerson");
                Navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1b");
                Navigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1b1");
                Navigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1e");
                // Val reads only the leading numeric part of the text and gives 0 for an empty
                // box, so these three amounts are printed as plain numbers: for instance "2500.50"
                // becomes 2500.5 and "" becomes 0. The other amount bookmarks copy the text box
                // contents exactly as typed.
                string strAggTaxLiaRefund = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
                Navigator.InsertText(strAggTaxLiaRefund).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1f");
                Navigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1g");
                string strNetAmtPayable = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text));
                Navigator.InsertText(strNetAmtPayable).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1h");
                string strTax140B = Conversions.ToString(Conversion.Val(txtITRUTax140B.Text));
                Navigator.InsertText(strTax140B).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1i");
                Navigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);

                // The file name is the PAN, then the first four characters of the assessment-year
                // string, then _ITR5U_Ack. For a PAN entry AAAAA0000A and a year string starting
                // 1234, the file is AAAAA0000A1234_ITR5U_Ack.docx.
                wordDocument.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");

                if (chkPDF.Checked == true)
                {
                    // ConvertPDF receives the same base path without the .docx extension. When PDF
                    // is not chosen, the saved document path is handed to Process.Start instead.
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack");
                }
                else
                {
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // The catch passes a label naming the form and handler to the error logger by
                // reference, then asks for the errors to be reported.
                string strProcName = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }

        private void picValidateXML_Click(object sender, EventArgs e)
        {
            // Runs the JSON validation tool for the 5U form type, passing an empty second
            // argument.
            JsonValidationSW toolVald = new JsonValidationSW();
            toolVald.ITRSelection("5U", "");
        }

        /// <summary>
        /// Event handlers, data tables and flags are set up before InitializeComponent runs. That
        /// way every DataTable field already exists, empty, when the designer-created controls or
        /// the Load handler first use it. The form then opens as a child of the main MDI window.
        /// </summary>
        public frmITR5U_25()
        {
            Load += frmITR5_Load;
            FormClosing += frmITR5_FormClosing;
            KeyDown += frmITR516_KeyDown;

            dtAssesseeInfo = new DataTable();
            dtTaxDetails = new DataTable();
            blnBPSetOff = false;
            blnAutoCalculate = false;
            blnNonAck = false;
            blnDoNotRoundChallan = false;
            dtLTCG_9dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtLTCG_2a = new DataTable();
            dtLTCG_2dDed = new DataTable();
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
    MdiParent = (Form)MyProject.Forms.frmMain;
        }

        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;

                // Clearing first means each fill starts from a blank form rather than mixing with
                // values already shown.
                ClearForm();
                FillFromDataBase();

                this.Cursor = Cursors.Default;

                // The label tells the user that the current values came from the stored
                // computation. It is set only when the fill finishes without an exception.
                lblFillFrom.Text = "Filled From Computation";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
            }
            catch (Exception ex)
            {
                string strProcName = "frmITR5 - PicFillFrmComputation_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }

        private void frmITR5_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile returnFile = new clsReturnFile();
            // Reads File_No from the first row of dtAssesseeInfo, so the table must hold at least
            // one row when the form closes; Rows[0] throws on an empty table. The close itself is
            // never cancelled here.
            returnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Maps F2 to F11 onto the toolbar actions in order: fill, save, validate, acknowledgement,
        /// generate, validate JSON, preview, print, import and upload. The original sender is
        /// forwarded, and the key arguments are passed where the handlers expect click arguments.
        /// </summary>
        private void frmITR516_KeyDown(object sender, KeyEventArgs e)
        {
            // Preview Form Key Event
            if (e.KeyCode == Keys.F2)
            {
                // Fill Form
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                // Save Form Details
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                // Validate Data
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                // Itr Acknowledgement
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
                {
                // Generate XML
                PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
                {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                // Pdf Preview
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
                {
                // Import XML
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
                {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.Escape)
            {
                // Escape ends the whole application rather than closing only this form.
                ProjectData.EndApp();
            }
        }

        private void SchLossRemCYLA()
        {
            // Row 17 of the set-off grid holds the loss still left after current-year set-off, for
            // house property, business and other sources in columns 2 to 4. Each value is the loss
            // typed in the matching text box minus the amount set off in row 16. For example, a
            // house property loss of 50000 with 20000 in row 16 gives 30000. An empty box or cell
            // counts as 0 through Val.
            sprCurrYearSetoff_Sheet1.Cells[17, 2].Value = Conversion.Val(txtHPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value));
            sprCurrYearSetoff_Sheet1.Cells[17, 3].Value = Conversion.Val(txtBPLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value));
            sprCurrYearSetoff_Sheet1.Cells[17, 4].Value = Conversion.Val(txtOSLoss.Text) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value));
        }

        /// <summary>
        /// Each of the three loss boxes recomputes the whole row, so all three columns stay
        /// consistent whichever box changed.
        /// </summary>
        private void txtHPLoss_TextChanged(object sender, EventArgs e)
        {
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
            // A share above 100 per cent shows a message and clears the box, while exactly 100 is
            // accepted. Clearing raises this handler again, but Val of empty text is 0, so it
            // returns without a second message.
            if (Conversion.Val(mskShareAOP.Text) > 100d)
            {
                MessageBox.Show("Percentage should be less than or equal to 100");
                mskShareAOP.Text = "";
            }
        }
    }
}
