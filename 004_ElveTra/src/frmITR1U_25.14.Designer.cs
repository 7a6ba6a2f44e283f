using System;
using System.Diagnostics;
using System.Net;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1U_25 : Form
	{
		private void AcknowledgementPreview()
		{
			Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
			Syncfusion.DocIO.DLS.WCharacterFormat charFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
			charFormat.Bold = true;
			charFormat.FontSize = 12f;
			charFormat.FontName = "Times New Roman";
			bookmarkNavigator.MoveToBookmark("AY");
			bookmarkNavigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("FY");
			bookmarkNavigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(charFormat);
			charFormat.FontSize = 9f;
			bookmarkNavigator.MoveToBookmark("ReceivedWithanks");
			bookmarkNavigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("FirstName");
			bookmarkNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("MiddleName");
			bookmarkNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("LastName");
			bookmarkNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("FormNumber");
			bookmarkNavigator.InsertText("ITRNo.1U(SAHAJ)").ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Status");
			bookmarkNavigator.InsertText("Individual").ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("filed_us");
			bookmarkNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("eAckNo");
			bookmarkNavigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN1");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN2");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN3");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN4");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN5");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN6");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN7");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN8");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN9");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PAN10");
			bookmarkNavigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("FlatDoorBuilding");
			bookmarkNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("NameOfPremises");
			bookmarkNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("RoadStreet");
			bookmarkNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("AreaLocality");
			bookmarkNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("TownCity");
			bookmarkNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("State");
			bookmarkNavigator.InsertText(cboState.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN1");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN2");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN3");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN4");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN5");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("PIN6");
			bookmarkNavigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(charFormat);
			string strIP = string.Empty;
			System.Net.IPAddress[] ipHosts = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
			for (int i = 0, loopTo = checked(ipHosts.Length - 1); i <= loopTo; i = checked(i + 1))
			{
				System.Net.IPAddress ipA = ipHosts[i];
				if (ipA.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
				{
					strIP = ipA.ToString();
				}
			}

			bookmarkNavigator.MoveToBookmark("AckDate");
			bookmarkNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("IPAddress");
			bookmarkNavigator.InsertText(strIP).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("AckPan");
			bookmarkNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("VerifiedPerson");
			bookmarkNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(charFormat);

			bookmarkNavigator.MoveToBookmark("Ack1b");
			bookmarkNavigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1b1");
			bookmarkNavigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1e");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1f");
			bookmarkNavigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1g");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1h");
			bookmarkNavigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text))).ApplyCharacterFormat(charFormat);
			bookmarkNavigator.MoveToBookmark("Ack1i");
			bookmarkNavigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(charFormat);

			document.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR1U_Ack.docx");

			if (chkPDF.Checked)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR1U_Ack");
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR1U_Ack.docx");
			}
		}

		private void sprclauseiv7provisio139iType_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				var loopTo = sprclauseiv7provisio139iType_Sheet1;
				loopTo.RowCount = checked(loopTo.RowCount + 1);
			}
		}
	}
}
