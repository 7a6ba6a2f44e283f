/*
 * Fills a Word acknowledgement template with values from this form and saves it as a .docx named
 * after the PAN and assessment year, then either hands it to PDF conversion or opens it. The
 * template is read from the Report folder under the startup path, and a bookmark navigator visits
 * each named bookmark in turn to insert one value there. Most values come from the form's text
 * boxes and combo boxes; the year comes from TPITRMod1, and the local IPv4 address is found via
 * DNS. Any exception is caught and passed to ClsError instead of being rethrown.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {
        /// <summary>
        /// Precondition: txtPAN must hold text; with an empty PAN only a message box appears, and
        /// no template is read or file written.
        /// </summary>
        private void AcknowledgementPreview()
        {
            // Resets the Visual Basic error state so that the error recorded in the catch block
            // belongs to this call.
            ProjectData.ClearProjectError();
            try
            {
                // With binary comparison (false), CompareString returns 0 only for exactly empty
                // text, so a PAN of only spaces passes this check.
                if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
                }
                else
                {
                    this.Cursor = Cursors.WaitCursor;
                    // The template path has no extension, so the format is given explicitly as
                    // Docx.
                    Syncfusion.DocIO.DLS.WordDocument wordDocument = new Syncfusion.DocIO.DLS.WordDocument((Application.StartupPath + "\\Report\\Acknowledgement20U"), Syncfusion.DocIO.FormatType.Docx);
                    BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(wordDocument);
                    // One bold, 11-point Times New Roman format is shared by every insertion, so
                    // all filled values look alike whatever the template's own style is at each
                    // bookmark.
                    WCharacterFormat wcharacterFormat = new WCharacterFormat(wordDocument);
                    wcharacterFormat.Bold = true;
                    wcharacterFormat.FontSize = 11f;
                    wcharacterFormat.FontName = "Times New Roman";
                    // Each value is placed by moving to its bookmark by name and then inserting,
                    // so every insertion lands at its own bookmark regardless of the order of
                    // these blocks.
                    bookmarksNavigator.MoveToBookmark("AY");
                    string text2 = Strings.Trim(TPITRMod1.strAY);
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("FY");
                    text2 = Strings.Trim(TPITRMod1.strAY);
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                    // Trim strips only the ends, so an empty middle name leaves two inner spaces:
                    // "A", "", "B" gives "A  B".
                    text2 = Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("FirstName");
                    text2 = this.txtFirstName.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("MiddleName");
                    text2 = this.txtMiddleName.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("LastName");
                    text2 = this.txtLastName.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("FormNumber");
                    text2 = "ITR-4U (Sugam)";
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Status");
                    text2 = this.cboStatus.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("filed_us");
                    text2 = this.cboReturnCode.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("eAckNo");
                    text2 = this.txtITRUAck.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);

                    // PAN characters
                    for (int i = 1; i <= 10; i++)
                    {
                        // Each PAN character goes into its own bookmark, PAN1 through PAN10.
                        // Strings.Mid returns an empty string once i passes the text's length, so
                        // a shorter PAN leaves the trailing boxes blank instead of throwing.
                        bookmarksNavigator.MoveToBookmark($"PAN{i}");
                        text2 = Strings.Mid(this.txtPAN.Text, i, 1);
                        bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    }

                    bookmarksNavigator.MoveToBookmark("FlatDoorBuilding");
                    text2 = this.txtAddress1.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("NameOfPremises");
                    text2 = this.txtAddress2.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("RoadStreet");
                    text2 = this.txtAddress3.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("AreaLocality");
                    text2 = this.txtAddress4.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("TownCity");
                    text2 = this.txtCity.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("State");
                    text2 = this.cboState.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Country");
                    text2 = this.cboCountry.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);

                    // PIN characters
                    for (int i = 1; i <= 6; i++)
                    {
                        // Same per-character split for the PIN over bookmarks PIN1 to PIN6;
                        // missing trailing digits insert empty text.
                        bookmarksNavigator.MoveToBookmark($"PIN{i}");
                        text2 = Strings.Mid(this.txtPIN.Text, i, 1);
                        bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    }

                    // IP address detection
                    string strIP = string.Empty;
                    // Resolves the machine's own host name and walks its address list. Each IPv4
                    // entry overwrites strIP, so with several adapters the last InterNetwork
                    // address wins; IPv6 entries are skipped, and if none is IPv4 an empty string
                    // is inserted.
                    IPAddress[] hostEntry = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
                    int num4 = hostEntry.Length - 1;
                    int j = 0;
                    while (j <= num4)
                    {
                        IPAddress iPAddress = hostEntry[j];
                        if (iPAddress.AddressFamily == AddressFamily.InterNetwork)
                        {
                            strIP = iPAddress.ToString();
                        }
                        checked { ++j; }
                    }

                    bookmarksNavigator.MoveToBookmark("AckDate");
                    text2 = this.mskFormDate.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("IPAddress");
                    text2 = strIP;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("AckPan");
                    text2 = this.txtVerificationPAN.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                    text2 = this.txtFullName.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1b");
                    text2 = this.txtITRUTotIncPartBTI.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1b1");
                    text2 = this.txtITRUtotInconLastValidRet.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1e");
                    // Conversion.Val parses the leading numeric part and yields 0 for non-numeric
                    // text, so "1500abc" prints "1500" and a blank box prints "0". Fields inserted
                    // without Val, such as Ack1b or Ack1f, appear exactly as typed.
                    text2 = Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text));
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1f");
                    text2 = this.txtITRUAddiTaxLia.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1g");
                    text2 = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text));
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1h");
                    text2 = Conversions.ToString(Conversion.Val(this.txtITRUTax140B.Text));
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1i");
                    text2 = this.txtITRUTaxDue.Text;
                    bookmarksNavigator.InsertText(text2).ApplyCharacterFormat(wcharacterFormat);

                    // Save document
                    string fileName = Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR4U_Ack.docx";
                    // The name joins the ITRWord folder, the PAN, the first four characters of
                    // strAY and a fixed suffix. For example, PAN "ABCDE1234F" with strAY "2025-26"
                    // gives "ABCDE1234F2025_ITR4U_Ack.docx". The .docx is saved before either
                    // branch below runs.
                    wordDocument.Save(fileName);

                    if (this.chkPDF.Checked)
                    {
                        // ConvertPDF receives the same path without the ".docx" extension.
                        TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR4U_Ack");
                    }
                    else
                    {
                        // Without the PDF option, the saved .docx is started as a process, so the
                        // shell opens it with its associated application.
                        Process.Start(fileName);
                    }

                    // The wait cursor set before loading the template is restored here, after
                    // saving and opening or converting.
                    this.Cursor = Cursors.Default;
                }
            }
            catch (Exception ex)
            {
                // The exception is stored in the Visual Basic error state before the logging calls
                // and cleared after them. The label is passed by ref because LogError takes its
                // argument by reference.
                ProjectData.SetProjectError(ex);
                string text3 = "frmITR4U - PicNonEReturnAckno_Click";
                ClsError.LogError(ref text3);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}
