/*
 * Fills a Word acknowledgement template from the form's fields and then opens it or passes it on
 * for PDF conversion. AcknowledgementPreview loads the template from the Report folder under the
 * startup path and writes values at named bookmarks, all with one shared character format. It also
 * finds a local IPv4 address and saves the result in the ITRWord folder, named by the PAN plus the
 * first four characters of TPITRMod1.strAY. Two small handlers add a row to a sheet when the user
 * advances forward and copy acknowledgement details into other fields.
 */
using System;
using Syncfusion.DocIO;

using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1U_24 : System.Windows.Forms.Form
	{
		
		private void AcknowledgementPreview()
		{

			string strFileName = System.Windows.Forms.Application.StartupPath + "\\Report\\Acknowledgement20U";

			// The template is opened with an explicit Docx format, so the path carries no file
			// extension.
			Syncfusion.DocIO.DLS.WordDocument TaxInvoice = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + "\\Report\\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);

			Syncfusion.DocIO.DLS.BookmarksNavigator navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(TaxInvoice);

			Syncfusion.DocIO.DLS.WCharacterFormat cf1 = new Syncfusion.DocIO.DLS.WCharacterFormat(TaxInvoice);

			Syncfusion.DocIO.DLS.WCharacterFormat cf2 = new Syncfusion.DocIO.DLS.WCharacterFormat(TaxInvoice);

			// cf1 is the only format used. It starts as bold Times New Roman at 12 pt for the year
			// bookmarks and is reduced to 9 pt before any later insertion.
			cf1.Bold = true;
			cf1.FontSize = Convert.ToSingle(12);
			cf1.FontName = "Times New Roman";

			navigator.MoveToBookmark("AY");
			navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("FY");
			navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(cf1);
			cf1.FontSize = Convert.ToSingle(9);

			navigator.MoveToBookmark("ReceivedWithanks");
			// Trim only strips the ends, so an empty middle name leaves a double space inside the
			// result. For example, "A", "" and "B" give "A  B".
			navigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("FirstName");
			navigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("MiddleName");
			navigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("LastName");
			navigator.InsertText(txtLastName.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("FormNumber");
			navigator.InsertText("ITRNo.1U(SAHAJ)").ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Status");
			navigator.InsertText("Individual").ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("filed_us");
			navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("eAckNo");
			navigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(cf1);
			// Each PAN character goes into its own bookmark, taken with the 1-based Strings.Mid.
			// Mid returns an empty string when the start is past the text length, so a PAN shorter
			// than ten characters leaves the trailing boxes blank instead of throwing.
			navigator.MoveToBookmark("PAN1");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN2");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN3");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN4");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN5");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN6");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN7");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN8");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN9");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PAN10");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("FlatDoorBuilding");
			navigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("NameOfPremises");
			navigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("RoadStreet");
			navigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("AreaLocality");
			navigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("TownCity");
			navigator.InsertText(txtCity.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("State");
			navigator.InsertText(cboState.Text).ApplyCharacterFormat(cf1);

			// The PIN is split the same way across six single-character bookmarks.
			navigator.MoveToBookmark("PIN1");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PIN2");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PIN3");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PIN4");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PIN5");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(cf1);
			navigator.MoveToBookmark("PIN6");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(cf1);

			string strIPAddress = string.Empty;
			// Resolves this machine's own host name and scans every address it returns. Because
			// later matches overwrite earlier ones, the last IPv4 address in the list is kept. If
			// there is none, the bookmark receives an empty string.
			System.Net.IPAddress[] addresslist = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
			int n = 0;
			int count = checked(addresslist.Length);
			while (n < count)
			{
				System.Net.IPAddress theaddress = addresslist[n];
				if ((theaddress.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork))
				{
					strIPAddress = theaddress.ToString();
				}
				checked { n += 1; }
			}

			navigator.MoveToBookmark("AckDate");
			navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("IPAddress");
			navigator.InsertText(strIPAddress).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("AckPan");
			navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("VerifiedPerson");
			navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1b");
			navigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1b1");
			navigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1e");
			// Conversion.Val reads only the leading numeric part of the text. For example,
			// "1500abc" becomes "1500", and a blank box becomes "0". This normalises the amount
			// before it is inserted.
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(cf1);


			navigator.MoveToBookmark("Ack1f");
			navigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1g");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1h");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text))).ApplyCharacterFormat(cf1);

			navigator.MoveToBookmark("Ack1i");
			navigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(cf1);

			// The output name joins the PAN with the first four characters of the assessment year.
			// For example, a PAN followed by an AY of "2024-25" gives ITRWord\<PAN>2024.docx.
			TaxInvoice.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");

			if (chkPDF.Checked)
			{
				// ConvertPDF receives the same path without the ".docx" extension, whereas the
				// non-PDF branch opens the saved DOCX with its shell-associated program.
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString());
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
			}

		}
		private void sprclauseiv7provisio139iType_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// A forward advance adds one row each time it fires, so the sheet grows as entry
			// continues past its end.
			if (e.AdvanceNext)
			{
				sprclauseiv7provisio139iType_Sheet1.RowCount = checked(sprclauseiv7provisio139iType_Sheet1.RowCount + 1);
			}
		}

		private void txtITRUAck_TextChanged(object sender, EventArgs e)
		{
			// Runs on every edit of the acknowledgement number. The date is copied only here, so a
			// change made to mskITRUDate alone does not reach txtRetDate until the acknowledgement
			// text changes again.
			txtAcknowNo.Text = txtITRUAck.Text;
			txtRetDate.Text = mskITRUDate.Text;
		}
	}
}
