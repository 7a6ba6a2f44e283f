/*
 * Fills a Word acknowledgement template from the form's current field values, saves it under the
 * assessee's PAN and assessment year, and then either passes it to a PDF conversion helper or
 * opens it. The one method opens the template with Syncfusion DocIO and moves a BookmarksNavigator
 * from one named bookmark to the next. At each bookmark it inserts text in the same bold 11-point
 * Times New Roman format. The assessment year comes from TPITRMod1.strAY, which must already be
 * set. Any exception is recorded in the Visual Basic Err state and handed to ClsError instead of
 * being passed up to the caller.
 */
using System;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {

        private void AcknowledgementPreview()
        {
            // Clears the Visual Basic Err state so that this run starts with no recorded error.
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            try
            {

                // A binary StrComp returns 0 only for an exact match with the empty string, so
                // only an empty PAN stops here. A PAN made only of spaces passes this check.
                if (Strings.StrComp(txtPAN.Text, "", Constants.vbBinaryCompare) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
                    return;
                }

                // The cursor is set back to Default at the end of the try block, after the
                // document has been saved and opened or converted.
                this.Cursor = Cursors.WaitCursor;

                string strReportPath;

                strReportPath = Application.StartupPath + @"\Report\Acknowledgement20U";
                // Opens the template from the Report folder under the startup directory as Docx.
                // If the file can't be opened, the error goes to the catch block and nothing is
                // saved.
                WordDocument wordDocument = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);

                BookmarksNavigator navigator = new BookmarksNavigator(wordDocument);

                WCharacterFormat format1 = new WCharacterFormat(wordDocument);
                WCharacterFormat format2 = new WCharacterFormat(wordDocument);
                // format1 is applied to every insertion below, so all filled-in text has one
                // style, and a change here changes every field.
                format1.Bold = true;
                format1.FontSize = 11f;
                format1.FontName = "Times New Roman";

                // Assessment Year

                navigator.MoveToBookmark("AY");
                // Trim removes only leading and trailing spaces from the shared assessment-year
                // string before it is inserted.
                navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(format1);
                navigator.MoveToBookmark("FY");
                navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(format1);

                //Name

                navigator.MoveToBookmark("ReceivedWithanks");
                // The three name parts are joined with single spaces and trimmed only at the ends.
                // For example, "A", "" and "B" give "A  B", with two inner spaces.
                navigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(format1);
                navigator.MoveToBookmark("FirstName");
                navigator.InsertText(this.txtFirstName.Text).ApplyCharacterFormat(format1);
                navigator.MoveToBookmark("MiddleName");
                navigator.InsertText(this.txtMiddleName.Text).ApplyCharacterFormat(format1);
                navigator.MoveToBookmark("LastName");
                navigator.InsertText(this.txtLastName.Text).ApplyCharacterFormat(format1);

                // Form Number

                navigator.MoveToBookmark("FormNumber");
                navigator.InsertText("ITR-4U (Sugam)").ApplyCharacterFormat(format1);

                // Status 

                navigator.MoveToBookmark("Status");
                navigator.InsertText(cboStatus.Text).ApplyCharacterFormat(format1);

                // Return Code

                navigator.MoveToBookmark("filed_us");
                navigator.InsertText(this.cboReturnCode.Text).ApplyCharacterFormat(format1);

                // ACK

                navigator.MoveToBookmark("eAckNo");
                navigator.InsertText(this.txtITRUAck.Text).ApplyCharacterFormat(format1);

                // PAN

                navigator.MoveToBookmark("PAN1");
                // Mid is 1-based and takes one character per bookmark box. If the PAN is shorter
                // than the position, Mid returns an empty string instead of throwing, so an
                // 8-character PAN leaves PAN9 and PAN10 blank. Characters after the tenth are
                // never printed.
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 1, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN2");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 2, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN3");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 3, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN4");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 4, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN5");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 5, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN6");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 6, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN7");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 7, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN8");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 8, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN9");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 9, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PAN10");
                navigator.InsertText(Strings.Mid(this.txtPAN.Text, 10, 1)).ApplyCharacterFormat(format1);

                // Address

                navigator.MoveToBookmark("FlatDoorBuilding");
                navigator.InsertText(this.txtAddress1.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("NameOfPremises");
                navigator.InsertText(this.txtAddress2.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("RoadStreet");
                navigator.InsertText(this.txtAddress3.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("AreaLocality");
                navigator.InsertText(this.txtAddress4.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("TownCity");
                navigator.InsertText(this.txtCity.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("State");
                navigator.InsertText(cboState.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Country");
                navigator.InsertText(cboCountry.Text).ApplyCharacterFormat(format1);


                navigator.MoveToBookmark("PIN1");
                // The PIN is split the same way into six one-character boxes, and any position
                // past the end of the text stays blank.
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 1, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PIN2");
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 2, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PIN3");
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 3, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PIN4");
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 4, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PIN5");
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 5, 1)).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("PIN6");
                navigator.InsertText(Strings.Mid(this.txtPIN.Text, 6, 1)).ApplyCharacterFormat(format1);

                string strIPAdrress = string.Empty;

                // Looks up the local host's addresses through DNS. Each IPv4 match overwrites the
                // previous one, so the last IPv4 address in the list is kept. If there is none,
                // the IPAddress bookmark gets empty text. A failed lookup throws into the catch
                // block.
                IPAddress[] h = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
                int idx = 0;
                var loopTo = h.Length - 1;
                for (idx = 0; idx <= loopTo; idx++)
                {
                    if (h[idx].AddressFamily == AddressFamily.InterNetwork)
                    {
                        strIPAdrress = h[idx].ToString();
                    }
                }

                navigator.MoveToBookmark("AckDate");
                // The masked box's Text is inserted as it is displayed, with no date parsing or
                // reformatting.
                navigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("IPAddress");
                navigator.InsertText(strIPAdrress).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("AckPan");
                // The verification PAN and full name come from their own fields, not from the
                // assessee PAN or name used above.
                navigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("VerifiedPerson");
                navigator.InsertText(this.txtFullName.Text).ApplyCharacterFormat(format1);

                // Assessee Details

                navigator.MoveToBookmark("Ack1b");
                // Fields inserted straight from Text keep exactly what the user typed, including
                // blanks and separators.
                navigator.InsertText(this.txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1b1");
                navigator.InsertText(this.txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1e");
                // Conversion.Val reads only the leading numeric part. A blank box becomes 0, so
                // the bookmark shows "0", and "12,500" stops at the comma and prints "12". Only
                // this field and the 1g and 1h fields are passed through Val.
                navigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1f");
                navigator.InsertText(this.txtITRUAddiTaxLia.Text).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1g");
                navigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1h");
                navigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(this.txtITRUTax140B.Text))).ApplyCharacterFormat(format1);

                navigator.MoveToBookmark("Ack1i");
                navigator.InsertText(this.txtITRUTaxDue.Text).ApplyCharacterFormat(format1);

                // The output name is the PAN followed by the first four characters of strAY,
                // inside the ITRWord folder. For example, "AAAAA0000A" with strAY "2024-25" gives
                // AAAAA0000A2024.docx.
                wordDocument.Save(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");

                if (chkPDF.Checked)
                {
                    // The conversion helper receives the same base path without the .docx
                    // extension. The Word file is not opened in this branch.
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    // Opens the saved document by its full path.
                    Process.Start(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }

                this.Cursor = Cursors.Default;

            }

            catch (Exception ex)
            {
                // The label is passed by reference to the logger as the procedure name.
                string strProcName = "frmITR4U - PicNonEReturnAckno_Click";
                // Records the exception in the Err state before the ClsError helpers run. The
                // later ClearProjectError resets that state so it does not carry over into the
                // next call.
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }

        }
    }
}
