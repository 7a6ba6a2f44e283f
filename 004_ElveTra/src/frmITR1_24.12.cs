/*
 * Fills a Word acknowledgement template from the form's return fields by writing text at named
 * bookmarks, then saves it in the ITRWord folder under the startup directory. Depending on chkPDF,
 * the saved path goes to TPITRMod1.ConvertPDF or the .docx is opened with Process.Start. A grid
 * handler also grows a sheet by one row each time its Advance event moves forward.
 */
using Microsoft.VisualBasic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        /// <summary>
        /// Generates Acknowledgement Word Document.
        /// </summary>
        private void AcknowledgementPreview()
        {
            string Filepath = Application.StartupPath;
            // The template is read from the Report folder beside the executable as Docx. The
            // navigator then moves from bookmark to bookmark, and each InsertText writes at the
            // current bookmark.
            var wordDocument = new WordDocument(Filepath + @"\Report\Acknowledgement21", FormatType.Docx);
            var navigator = new BookmarksNavigator(wordDocument);
            var wCharacterFormat = new WCharacterFormat(wordDocument);
            var characterFormat1 = new WCharacterFormat(wordDocument);

            // One format object serves every insertion. Here it is bold 12pt Times New Roman for
            // the assessment year; later only the size drops to 9, so the remaining text stays
            // bold and in the same font.
            wCharacterFormat.Bold = true;
            wCharacterFormat.FontSize = 12f;
            wCharacterFormat.FontName = "Times New Roman";
            navigator.MoveToBookmark("AY");
            navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(wCharacterFormat);

            wCharacterFormat.FontSize = 9f;
            navigator.MoveToBookmark("PAN");
            navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("ReceivedWithanks");
            // Trim removes only the outer spaces, so an empty middle name leaves a double space
            // inside: "A", "", "B" gives "A  B".
            navigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("Address");
            navigator.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("FormNumber");
            navigator.InsertText("ITRNo.1(SAHAJ)").ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("Status");
            navigator.InsertText("Individual").ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("filed_us");
            navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("eAckNo");
            navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wCharacterFormat);
            var textIP = string.Empty;
            // Each IPv4 entry in the host's address list overwrites textIP, so the last one wins.
            // If there is none, an empty string is written at the IPAddress bookmark.
            var iplist = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
            foreach (var ip in iplist)
            {
                if (ip.AddressFamily == AddressFamily.InterNetwork)
                {
                    textIP = ip.ToString();
                }
            }

            navigator.MoveToBookmark("AckDate");
            navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("IPAddress");
            navigator.InsertText(textIP).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("AckPan");
            navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("VerifiedPerson");
            navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wCharacterFormat);
            navigator.MoveToBookmark("Ack1b");
            navigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(wCharacterFormat);

            navigator.MoveToBookmark("Ack1e");
            navigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(wCharacterFormat);

            navigator.MoveToBookmark("Ack1f");
            navigator.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(wCharacterFormat);

            navigator.MoveToBookmark("Ack1g");
            navigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(wCharacterFormat);

            navigator.MoveToBookmark("Ack1h");
            navigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(wCharacterFormat);

            // Conversion.Val reads the leading numeric part of the text, and blank or non-numeric
            // text counts as 0. Tax payable is tested first, so refund is used only when payable
            // is not positive. For example, payable "0" and refund "250" give "(-)250", and both
            // zero give "0".
            if (Conversion.Val(txtTaxPayable.Text) > 0.0)
            {
                navigator.MoveToBookmark("Ack1i");
                navigator.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(wCharacterFormat);
            }
            else if (Conversion.Val(txtRefund.Text) > 0.0)
            {
                navigator.MoveToBookmark("Ack1i");
                navigator.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(wCharacterFormat);
            }
            else
            {
                navigator.MoveToBookmark("Ack1i");
                navigator.InsertText("0").ApplyCharacterFormat(wCharacterFormat);
            }

            // The file name is PAN + "ACK_AY" + the first four characters of strAY. It is saved
            // before either branch because both branches use this file.
            wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
            if (chkPDF.Checked == true)
            {
                // The path passed here has no ".docx" extension, unlike the Save and Process.Start
                // paths.
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString());
            }
            else
                Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ACK_AY" + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
        }

        private void sprclauseiv7provisio139iType_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView SheetV = sprclauseiv7provisio139iType_Sheet1;
                // RowCount + 1 is computed as a double, rounded and cast back in a checked
                // context. The result is one more row, and at int.MaxValue rows the cast throws
                // OverflowException.
                SheetV.RowCount = checked((int)Math.Round(unchecked(SheetV.RowCount + 1d)));
            }
        }
    }
}
