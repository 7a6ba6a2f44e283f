using System;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
	public partial class frmITR1_25 : Form
	{
		private void AcknowledgementPreview()
		{
			_ = Application.StartupPath + "\\Report\\Acknowledgement25";
			WordDocument wordDocument = new WordDocument(Application.StartupPath + "\\Report\\Acknowledgement25", FormatType.Word2007);
			BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(wordDocument);
			WCharacterFormat wCharacterFormat = new WCharacterFormat(wordDocument);
			_ = new WCharacterFormat(wordDocument);
			wCharacterFormat.Bold = true;
			wCharacterFormat.FontSize = 12f;
			wCharacterFormat.FontName = "Times New Roman";
			bookmarksNavigator.MoveToBookmark("AY");
			_ = bookmarksNavigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(wCharacterFormat);
			wCharacterFormat.FontSize = 9f;
			bookmarksNavigator.MoveToBookmark("PAN");
			_ = bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
			_ = bookmarksNavigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Address");
			_ = bookmarksNavigator.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("FormNumber");
			_ = bookmarksNavigator.InsertText("ITRNo.1(SAHAJ)").ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Status");
			_ = bookmarksNavigator.InsertText("Individual").ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("filed_us");
			_ = bookmarksNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("eAckNo");
			_ = bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(wCharacterFormat);
			string hostName = System.Net.Dns.GetHostName();
			string text = string.Empty;
			IPAddress[] addressList = System.Net.Dns.GetHostEntry(hostName).AddressList;
			for (int i = 0; i < addressList.Length; i++)
			{
				IPAddress iPAddress = addressList[i];
				if (iPAddress.AddressFamily == AddressFamily.InterNetwork)
				{
					text = iPAddress.ToString();
				}
			}
			bookmarksNavigator.MoveToBookmark("AckDate");
			_ = bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("IPAddress");
			_ = bookmarksNavigator.InsertText(text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("AckPan");
			_ = bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("VerifiedPerson");
			_ = bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1b");
			_ = bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1e");
			_ = bookmarksNavigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1f");
			_ = bookmarksNavigator.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1g");
			_ = bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(wCharacterFormat);
			bookmarksNavigator.MoveToBookmark("Ack1h");
			_ = bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(wCharacterFormat);
			if (Conversion.Val(txtTaxPayable.Text) > 0.0)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				_ = bookmarksNavigator.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(wCharacterFormat);
			}
			else if (Conversion.Val(txtRefund.Text) > 0.0)
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				_ = bookmarksNavigator.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(wCharacterFormat);
			}
			else
			{
				bookmarksNavigator.MoveToBookmark("Ack1i");
				_ = bookmarksNavigator.InsertText("0").ApplyCharacterFormat(wCharacterFormat);
			}
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			if (chkPDF.Checked)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4));
			}
			else
			{
				_ = Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack_AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			}
		}

		private void sprclauseiv7provisio139iType_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sprclauseFourtype_Sheet = sprclauseiv7provisio139iType_Sheet1;
				int rowCount = sprclauseFourtype_Sheet.RowCount + 1;
				sprclauseFourtype_Sheet.RowCount = rowCount;
			}
		}
	}
}
