/*
 * Copies figures between spreadsheet grids, splits "code - description" combo picks into two
 * cells, builds an acknowledgement Word document from form fields, and keeps the tax payable and
 * refund boxes in step with their inputs. Cal_DEP_DCG fills the DEP and DCG grids from the DPM and
 * DOA grids. The ComboCloseUp handlers run when a combo in column 0 closes. AcknowledgementPreview
 * reads the form's text boxes, fills bookmarks in a template, saves the result, and then opens it
 * or hands it to a PDF conversion. The TextChanged handlers recompute the derived boxes whenever
 * one of their inputs changes, so each pair of handlers gives the same result whichever field was
 * edited.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		/// <summary>
		/// Fills column 2 of the DEP grid with a preferred value or its fallback, and fills column
		/// 2 of the DCG grid by direct copy. DEP rows 1–4 come from DPM columns 1–4, and rows 7, 8,
		/// 9, 11, 12 and 13 come from DOA columns 2–7. DEP and DCG rows 0, 5, 6 and 10 are not
		/// written here. Conversion.Val turns blank or non-numeric text into 0 and reads only the
		/// leading number, so "12abc" gives 12.
		/// </summary>
		private void Cal_DEP_DCG()
		{
			// The switch tests the negated condition, so case false means the DPM row 17 value is
			// above zero and is used. Zero, blank and negative values fall to default and take row
			// 16 instead. For example, DPM[17,1] = 0 and DPM[16,1] = 450 give DEP[1,2] = 450.
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 1].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 1].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[16, 1].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 2].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 2].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[16, 2].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 3].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 3].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[16, 3].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 4].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[17, 4].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[16, 4].Value));
				break;
			}
			// The same pick-or-fallback rule applies to the DOA grid, with row 12 preferred and
			// row 11 as the fallback. Each DOA column from 2 to 7 maps to one DEP row, skipping
			// DEP row 10.
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 2].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 2].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 2].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 3].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 3].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 3].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 4].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 4].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 4].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 5].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 5].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 5].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 6].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 6].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 6].Value));
				break;
			}
			switch (!(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 7].Value)) > 0.0))
			{
			case false:
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[12, 7].Value));
				break;
			default:
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[11, 7].Value));
				break;
			}
			// DCG values have no fallback: DPM row 19 and DOA row 14 are copied as numbers even
			// when they are zero.
			sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, 1].Value));
			sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, 2].Value));
			sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, 3].Value));
			sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[19, 4].Value));
			sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 2].Value));
			sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 3].Value));
			sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 4].Value));
			sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 5].Value));
			sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 6].Value));
			sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[14, 7].Value));
		}

		/// <summary>
		/// When the column 0 text holds a hyphen, splits it so the part before the first hyphen
		/// stays in column 0 and the part after goes to column 1, both trimmed. Split breaks on
		/// every hyphen, so only the first two pieces survive: "A1 - Land - Urban" becomes "A1" and
		/// "Land". This handler alone returns early on text without a hyphen and never moves the
		/// active cell.
		/// </summary>
		private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (!sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				return;
			}

			text = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
			sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
			sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
		}

		/// <summary>
		/// Splits the combo text the same way, but always moves the active cell to column 2 of the
		/// same row, even when there was no hyphen and nothing was split.
		/// </summary>
		private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// The handler's name and the sheet it edits differ in word order: it works on
		/// sprITR2SchFAB_Sheet1, and the same holds for the FAC, FAD and FAF handlers below.
		/// </summary>
		private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			var text = "";
			if (sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}

			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Fills a Word template's bookmarks with the assessee's details and return figures, then
		/// saves the document under the ITRWord folder. Afterwards it either passes the saved file
		/// to a PDF conversion or opens the .docx, depending on the PDF check box.
		/// </summary>
		private void AcknowledgementPreview()
		{
			// Only an exactly empty PAN stops the preview; a PAN made only of spaces passes this
			// check.
			if (string.Compare(txtPAN.Text, "") == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}

			Cursor = Cursors.WaitCursor;
			_ = Application.StartupPath + "\\Report\\Acknowledgement20U";
			// The template is loaded from the Report folder under the program's startup path, and
			// its format is given explicitly as Docx.
			var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(
				Application.StartupPath + "\\Report\\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
			// Bold 11-point Times New Roman is applied only where ApplyCharacterFormat is chained:
			// the three name parts, the date, the IP address, the verification PAN and the
			// verified person. Every other inserted text keeps the formatting found at its
			// bookmark.
			Syncfusion.DocIO.DLS.WCharacterFormat wCharacterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
			_ = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
			wCharacterFormat.Bold = true;
			wCharacterFormat.FontSize = 11f;
			wCharacterFormat.FontName = "Times New Roman";
			navigator.MoveToBookmark("AY");
			navigator.InsertText(Strings.Trim(TPITRMod1.strAY));
			navigator.MoveToBookmark("ReceivedWithanks");
			// Trim removes only the outer spaces, so an empty middle name leaves two spaces
			// between the first and last names.
			navigator.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
			navigator.MoveToBookmark("FirstName");
			navigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("MiddleName");
			navigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("LastName");
			navigator.InsertText(txtLastName.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("FormNumber");
			navigator.InsertText("ITR-3U");
			navigator.MoveToBookmark("Status");
			navigator.InsertText(cboStatus.Text);
			navigator.MoveToBookmark("filed_us");
			navigator.InsertText(cboReturnCode.Text);
			navigator.MoveToBookmark("eAckNo");
			navigator.InsertText(txtITRUAck.Text);
			// The PAN is spread one character per bookmark. Mid is 1-based and returns an empty
			// string past the end of the text, so a PAN shorter than ten characters leaves the
			// later PAN bookmarks blank. Characters beyond the tenth are dropped.
			navigator.MoveToBookmark("PAN1");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
			navigator.MoveToBookmark("PAN2");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
			navigator.MoveToBookmark("PAN3");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
			navigator.MoveToBookmark("PAN4");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
			navigator.MoveToBookmark("PAN5");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
			navigator.MoveToBookmark("PAN6");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
			navigator.MoveToBookmark("PAN7");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
			navigator.MoveToBookmark("PAN8");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
			navigator.MoveToBookmark("PAN9");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
			navigator.MoveToBookmark("PAN10");
			navigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
			navigator.MoveToBookmark("FlatDoorBuilding");
			navigator.InsertText(txtAddress1.Text);
			navigator.MoveToBookmark("NameOfPremises");
			navigator.InsertText(txtAddress2.Text);
			navigator.MoveToBookmark("RoadStreet");
			navigator.InsertText(txtAddress3.Text);
			navigator.MoveToBookmark("AreaLocality");
			navigator.InsertText(txtAddress4.Text);
			navigator.MoveToBookmark("TownCity");
			navigator.InsertText(txtCity.Text);
			navigator.MoveToBookmark("State");
			navigator.InsertText(cboState.Text);
			navigator.MoveToBookmark("Country");
			navigator.InsertText(cboCountry.Text);
			// The PIN is split the same way across six single-character bookmarks.
			navigator.MoveToBookmark("PIN1");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
			navigator.MoveToBookmark("PIN2");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
			navigator.MoveToBookmark("PIN3");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
			navigator.MoveToBookmark("PIN4");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
			navigator.MoveToBookmark("PIN5");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
			navigator.MoveToBookmark("PIN6");
			navigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1));
			var text = string.Empty;
			// The loop keeps the last IPv4 address in the host's address list, so with several
			// network adapters the later one wins. If the list has no IPv4 address, the IP
			// bookmark gets an empty string.
			System.Net.IPAddress[] addressList = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
				.AddressList;
			foreach (var ipAddress in addressList)
			{
				if (ipAddress.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
				{
					text = ipAddress.ToString();
				}
			}

			navigator.MoveToBookmark("AckDate");
			navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("IPAddress");
			navigator.InsertText(text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("AckPan");
			navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("VerifiedPerson");
			navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(wCharacterFormat);
			navigator.MoveToBookmark("Ack1b");
			navigator.InsertText(txtITRUTotIncPartBTI.Text);
			navigator.MoveToBookmark("Ack1b1");
			navigator.InsertText(txtITRUtotInconLastValidRet.Text);
			navigator.MoveToBookmark("Ack1e");
			// Running the text through Val and back to a string normalises it: a blank box becomes
			// "0", and "1,200" becomes "1" because Val stops at the comma. Ack1b, Ack1b1, Ack1f
			// and Ack1i are inserted as typed, without this step.
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
			navigator.MoveToBookmark("Ack1f");
			navigator.InsertText(txtITRUAddiTaxLia.Text);
			navigator.MoveToBookmark("Ack1g");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text)));
			navigator.MoveToBookmark("Ack1h");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text)));
			navigator.MoveToBookmark("Ack1i");
			navigator.InsertText(txtITRUTaxDue.Text);
			// The file name is the PAN, then "Ack20 AY ", then the first four characters of the
			// assessment year string, then ".docx". Saving to the same name again replaces that
			// name's file.
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
			                  Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			if (chkPDF.Checked)
			{
				// ConvertPDF receives the path without the ".docx" extension, unlike the Save and
				// Process.Start calls.
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
				                     Strings.Left(TPITRMod1.strAY, 4));
			}
			else
			{
				// Process.Start opens the saved .docx with whatever program the system associates
				// with that extension.
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
				              Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			}

			// The cursor returns to the default only here, after the document has been opened or
			// converted.
			Cursor = Cursors.Default;
		}

		/// <summary>
		/// Gross tax payable is the larger of the deemed tax and the gross tax liability. A tie
		/// takes the liability, which has the same value. For example, deemed 500 and liability 300
		/// give 500. The same figure is mirrored into txtTaxInc17, and the deemed tax is stored in
		/// row 0, column 5 of the AMTC16 grid.
		/// </summary>
		private void txtdeemedTax_TextChanged(object sender, EventArgs e)
		{
			// Conversions.ToString formats a whole number without decimals, so 500 becomes "500".
			// Non-numeric input on either side counts as 0.
			txtGrossTaxPayable.Text =
				Conversions.ToString(Interaction.IIf(
					Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text),
					Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
			sprSchAMTC16_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
		}

		/// <summary>
		/// Computes the same maximum as the deemed tax handler, so editing either box refreshes the
		/// payable figure. This handler writes the liability to row 1, column 5 of the AMTC16 grid
		/// instead of row 0.
		/// </summary>
		private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
		{
			txtGrossTaxPayable.Text =
				Conversions.ToString(Interaction.IIf(
					Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text),
					Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text));
			sprSchAMTC16_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
		}

		/// <summary>
		/// Splits the difference between aggregate liability and taxes paid into a payable amount
		/// or a refund, and sets the other to 0. For example, liability 1000 and paid 1200 give
		/// payable 0 and refund 200. When the two are equal, both boxes show 0.
		/// </summary>
		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			// IIf evaluates both branches before choosing, which costs nothing here because the
			// branches are plain arithmetic. The literal 0 formats as "0".
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(
				Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text),
				Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(
				Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text),
				Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}

		/// <summary>
		/// Uses the same payable and refund formulas as the aggregate liability handler, so the two
		/// boxes stay consistent whichever input is edited last.
		/// </summary>
		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(
				Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text),
				Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(
				Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text),
				Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}
	}
}
