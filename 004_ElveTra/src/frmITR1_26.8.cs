/*
 * Fills a Word acknowledgement template from the form's fields, and grows a spreadsheet grid by
 * one row when the user advances forward past its end. AcknowledgementPreview loads the template
 * from the Report folder under the startup path and writes each value at a named bookmark with one
 * shared character format. It saves the result under the ITRWord folder, then either hands that
 * path without its extension to TPITRMod1.ConvertPDF or opens the .docx through the shell. The
 * advance handler shares no state with the preview.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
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
	public partial class frmITR1_26 : Form
	{
		void AcknowledgementPreview()
		{
			WordDocument document = new WordDocument(Application.StartupPath +  @"\Report\Acknowledgement25", FormatType.Docx);
			BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(document);
			WCharacterFormat characterFormat = new WCharacterFormat(document);
			// Only the assessment-year text is written with this bold 12-point setting; every
			// later bookmark gets the 9-point size set below.
			characterFormat.Bold = true;
			characterFormat.FontSize = 12;
			characterFormat.FontName = "Times New Roman";
			bookmarksNavigator.MoveToBookmark("AY");
			bookmarksNavigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
			characterFormat.FontSize = 9;
			bookmarksNavigator.MoveToBookmark("PAN");
			bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
			// Trim removes only outer spaces, so an empty middle name still leaves a double space,
			// e.g. "A", "", "B" gives "A  B".
			bookmarksNavigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Address");
			// Parts are joined untrimmed, so each blank address line or city still adds a space.
			bookmarksNavigator.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("FormNumber");
			bookmarksNavigator.InsertText("ITRNo.1(SAHAJ)").ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Status");
			bookmarksNavigator.InsertText("Individual").ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("filed_us");
			bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("eAckNo");
			bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
			string strIP = string.Empty;
			IPHostEntry host;
			host = Dns.GetHostEntry(Dns.GetHostName());
			// Each IPv4 match overwrites the previous one, so the last IPv4 address in the host's
			// list is kept; with none, the IPAddress bookmark receives an empty string.
			foreach (IPAddress IP in host.AddressList)
			{
				if (IP.AddressFamily == AddressFamily.InterNetwork)
				{
					strIP = IP.ToString();
				}
			}
			bookmarksNavigator.MoveToBookmark("AckDate");
			bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("IPAddress");
			bookmarksNavigator.InsertText(strIP).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("AckPan");
			bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("VerifiedPerson");
			bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1b");
			bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1e");
			bookmarksNavigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1f");
			bookmarksNavigator.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1g");
			bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1h");
			bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);
			// Val reads the leading number and yields 0 for non-numeric text. A positive payable
			// wins over a refund: payable "1500" and refund "200" give "(+)1500"; only when
			// neither is positive is "0" written.
			if (Conversion.Val(txtTaxPayable.Text) > 0d)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
			}
			else if (Conversion.Val(txtRefund.Text) > 0d)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(characterFormat);
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				bookmarksNavigator.InsertText("0").ApplyCharacterFormat(characterFormat);
			}
			// The name is the PAN, "Ack_AY " and the first four characters of strAY, e.g. PAN
			// "XYZ" and strAY "2025-26" give "XYZAck_AY 2025.docx".
			document.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
			if (chkPDF.Checked)
			{
			// The path is passed without ".docx", unlike the saved name and the Process.Start
			// call.
			TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
			}
			else
			{
			Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
			}
		}

		private void sprclauseiv7provisio139iType_Advance(object sender, AdvanceEventArgs e)
		{
			// Only forward advances add a row; backward advances leave the sheet unchanged.
			if (e.AdvanceNext)
			{
				SheetView argsheet = sprclauseiv7provisio139iType_Sheet1;
				SheetView argsheet1 = argsheet;
				// Both variables refer to the same sheet; the checked addition throws
				// OverflowException at int.MaxValue rather than wrapping to a negative count.
				argsheet.RowCount = checked(argsheet1.RowCount + 1);
			}
		}
	}
}
