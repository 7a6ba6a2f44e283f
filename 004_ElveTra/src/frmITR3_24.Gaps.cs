/*
 * Builds an acknowledgement Word document from the return's fields and writes the JSON return
 * after licence and usage checks, then lists warnings about schedules that do not agree with each
 * other. Control properties attach their TextChanged handlers whenever a control is assigned.
 * Those handlers form a chain for the updated-return figures: the aggregate tax, fee and DIN boxes
 * drive the additional liability, that drives the net amount payable, and the net amount less the
 * tax already paid gives the tax due. The net payable box has no handler of its own, so the
 * aggregate handler calls the two downstream handlers itself, in that order. Grid Change handlers
 * rebuild their summary boxes from scratch on every edit, and the trading grid pushes its result
 * into the profit and loss grid and reruns that grid's handler.
 */
using BriteRex.API21;
using ElvaTec;
using ElveTra.My.Resources;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.OleDb;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Diagnostics;
using System.Drawing.Imaging;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson;
using static ElvaTec.clsLogin;

// Members that the files of frmITR3_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR3_24
    {


		/// <summary>
		/// Fills the bookmarks of a Word template with values read straight from the form's
		/// controls and saves the result under ITRWord. It then either converts the saved file to
		/// PDF or opens the .docx with the shell. For example, PAN "P1" and strAY "2024-25" produce
		/// "P1Ack20 AY 2024.docx". The conversion call gets the same path without the extension.
		/// </summary>
		private void AcknowledgementPreview()
		{
			// The PAN check comes before the cursor change and the template load, so a blank PAN
			// returns with the cursor untouched and no document opened.
			if (string.Compare(txtPAN.Text, "") == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}

			Cursor = Cursors.WaitCursor;
			_ = Application.StartupPath + "\\Report\\Acknowledgement20U";
			// The template path has no extension, so the format is passed explicitly as Docx
			// rather than being inferred from the name.
			var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(
				Application.StartupPath + "\\Report\\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
			Syncfusion.DocIO.DLS.BookmarksNavigator navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
			// This bold 11-point Times New Roman format applies only where ApplyCharacterFormat is
			// chained onto an insert. The other inserts keep whatever formatting the bookmark
			// carries in the template.
			Syncfusion.DocIO.DLS.WCharacterFormat wCharacterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
			_ = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
			wCharacterFormat.Bold = true;
			wCharacterFormat.FontSize = 11f;
			wCharacterFormat.FontName = "Times New Roman";
			// Each insert writes at the position set by the MoveToBookmark just before it, so
			// every pair must stay together. A bookmark name the template lacks would break that
			// pair.
			navigator.MoveToBookmark("AY");
			navigator.InsertText(Strings.Trim(TPITRMod1.strAY));
			navigator.MoveToBookmark("ReceivedWithanks");
			// Trim removes only the outer spaces of the joined name. With first name "A", an empty
			// middle name and last name "B", the result is "A  B", with two spaces inside.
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
			navigator.MoveToBookmark("PAN1");
			// Strings.Mid is 1-based and returns an empty string when the start is past the end. A
			// PAN shorter than ten characters therefore leaves its later boxes blank instead of
			// failing.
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
			navigator.MoveToBookmark("PIN1");
			// The PIN goes into six single-character boxes the same way. Digits beyond the sixth
			// are never written.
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
			// The IP address starts empty, so if the host resolves to no IPv4 address the
			// IPAddress bookmark receives an empty string.
			var text = string.Empty;
			System.Net.IPAddress[] addressList = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
				.AddressList;
			// The loop does not stop at the first match. When the host has several IPv4 addresses,
			// the last one in the resolved list is the one printed.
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
			// Val followed by ToString normalises the amount. "00250" becomes "250", and Val stops
			// at the first character it cannot read, so "1,000" becomes "1". Fields inserted
			// without Val keep their text exactly as typed.
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
			navigator.MoveToBookmark("Ack1f");
			navigator.InsertText(txtITRUAddiTaxLia.Text);
			navigator.MoveToBookmark("Ack1g");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text)));
			navigator.MoveToBookmark("Ack1h");
			navigator.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text)));
			navigator.MoveToBookmark("Ack1i");
			navigator.InsertText(txtITRUTaxDue.Text);
			// An existing file at this path is replaced by Save. The name is built from the PAN
			// and the first four characters of strAY, and the next two branches rebuild the same
			// path.
			wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
			                  Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			// With the PDF box ticked, only the converted file is produced; otherwise the saved
			// .docx is opened with the default program for that extension.
			if (chkPDF.Checked)
			{
				TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
				                     Strings.Left(TPITRMod1.strAY, 4));
			}
			else
			{
				Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "Ack20 AY " +
				              Strings.Left(TPITRMod1.strAY, 4) + ".docx");
			}

			Cursor = Cursors.Default;
		}
        /// <summary>
        /// Writes the JSON return to a chosen file and then collects advisory warnings into one
        /// message. The steps run in order: year gate, licence check, usage count, file dialog,
        /// deletion of any old file, generation, validation, warnings. The warnings never block
        /// anything, because the file is already written when they are built. Any exception is
        /// logged under a fixed label and the handler returns quietly.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {
            SaveFileDialog dlgFile;
            string strErrorTemp = default;
            double dblSchAL = default;
            try
            {
                // This is a plain string comparison of the year text. "2024-25" sorts before
                // "2026-27", so the old-return prompt is only consulted for years from "2026-27"
                // on.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    if (TPITRMod1.OldITRMsg())
                        return;
                }
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                    return;
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                // Val turns a missing or non-numeric revision into 0, so that case passes. Only a
                // revision above 10 stops generation. The checked cast throws on overflow, and the
                // catch block handles that.
                if (checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Co - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }
                blnSaveReturn = false;
                dlgFile = new SaveFileDialog();
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    // The options table is queried three times for the same key. The first
                    // matching row's KeyValue becomes the dialog's start folder only when that
                    // directory exists; otherwise the dialog uses its default.
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                            dlgFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                    }
                }
                dlgFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                dlgFile.FilterIndex = 0;
                // The suggested file name depends on the mode. ERI mode gives
                // PAN_ITR-3_year_Y_0001, or N instead of Y unless the accountant combo reads
                // "Yes". Otherwise the return-type index picks the name: 1 gives PAN + "3R" +
                // year, for example "P13R2024". Indexes 2 and 3 and the default prefix the
                // assessee name and use "3T", "3C" or "3". Those three branches read row 0 of
                // dtAssesseeInfo, so that table must hold a row.
                if (chkERI.Checked == true)
                {
                    if (string.Compare(cboAccountant.Text, "Yes") == 0)
                        dlgFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_Y_0001";
                    else
                        dlgFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                    dlgFile.FileName = txtPAN.Text + "3R" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 2)
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3T" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 3)
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3C" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3" + Strings.Left(TPITRMod1.strAY, 4);

                // Cancelling returns before anything is deleted or written.
                if (dlgFile.ShowDialog() == DialogResult.Cancel)
                    return;
                strFileName = dlgFile.FileName;
                // Any existing file at the chosen path is deleted before GenerateJSon runs, so the
                // output never mixes with an earlier file.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
                GenerateJSon(strFileName);
                // Validation runs on the file that was just written, so the generation step has to
                // come first.
                CheckJsonFileForValidation(1);
                strErrorTemp = "";
                // The movable-asset grid's column 1 is summed into dblSchAL. The same variable is
                // reused further down as a flag and then as a ceiling.
                for (short row = 0; row <= Conversions.ToShort(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1); row++)
                    dblSchAL += Conversion.Val(sprSchAlMobable_Sheet1.Cells[row, 1].Value);
                // The single & evaluates every operand; there is no short-circuiting. The warning
                // needs the AL combo blank, the AL box zero, the movable sum zero, no immovable or
                // AOP rows, and total income above 1.0E+07. An income of exactly 10,000,000 does
                // not trigger it, while 10,000,001 does.
                if (string.Compare(cboScheduleAL.Text, "") == 0 & Conversion.Val(txtScheduleAL.Text) == 0d & dblSchAL == 0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & sprAOPDetails_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 1.0E+07)
                {
                    strErrorTemp = "* Total Income is greater than 1 cr, but Schedule AL is not filled." + (char)13 + (char)10;
                }
                // For every bank row whose column 3 reads "Yes", the account number in column 2 is
                // looked up among other assessees. Quotes are doubled for SQL. A non-empty result
                // adds a warning naming what the lookup returned.
                for (short row = 0; row <= Conversions.ToShort(sprSchBA_Sheet1.NonEmptyRowCount - 1); row++)
                {
                    if (string.Compare(sprSchBA_Sheet1.Cells[row, 3].Text, "Yes") == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[row, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        var dt = Connect.Getsqlvalue(TPITRMod1.strsql);
                        if (string.Compare(dt.ToString(), "") != 0)
                            strErrorTemp = strErrorTemp + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + dt + "' please check.";
                    }
                }

                // The Aadhaar warning applies only when both Aadhaar fields are blank and the
                // status is exactly "Individual" and the residency exactly "Resident".
                if (string.Compare(txtAadharId.Text, "") == 0 & string.Compare(txtAadharNo.Text, "") == 0 & string.Compare(cboStatus.Text, "Individual") == 0 & string.Compare(cboResStatus.Text, "Resident") == 0)
                    strErrorTemp = strErrorTemp + @"Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No.";
                // dblSchAL now serves as a flag. It becomes 1 as soon as any business activity row
                // has code "00001" in column 0, and the loop stops there.
                dblSchAL = 0d;
                for (short row = 0; row <= Conversions.ToShort(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1); row++)
                {
                    if (string.Compare(sprBusinessActivity_Sheet1.Cells[row, 0].Text, "00001") == 0)
                    {
                        dblSchAL = 1;
                        break;
                    }
                }
                // The warning needs every listed balance sheet cell to be zero and the flag left
                // at 0. A single "00001" activity row suppresses it.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[84, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) == 0d & dblSchAL == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Please ensure that the relevant fields of BS are filled in point no. 6 of ITR if Books of Accounts not maintained.";
                }
                // This check and the next one pair balance sheet cell [27,6] with profit and loss
                // cell [14,6]. A warning appears when exactly one of the two is non-zero, and
                // neither appears when both are zero or both are filled.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) != 0d)
                {
                    strErrorTemp = strErrorTemp + "* You have filled Profit & Loss a/c but Balance Sheet is not filled." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* You have filled Balance Sheet  but Profit & Loss a/c is not filled." + (char)13 + (char)10;
                }
                // This check fires only when [107,6] is exactly zero. The next check covers a
                // non-zero [107,6] that is smaller than [111,6]. For example, 500 against 400 adds
                // the second warning.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered in SrNo 61." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 6%." + (char)13 + (char)10;
                }
                // Here the second figure is the sum of two cells. [110,6] = 900 against [105,6] =
                // 500 plus [106,6] = 300, which is 800, adds the warning.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 8%." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered SrNo 62." + (char)13 + (char)10;
                }
                // The warning needs profit and loss cell [13,6] to be below the sum of Schedule BP
                // column 5 rows 4, 5, 6, 7 and 28, and that sum to be positive. For example, 900
                // against a sum of 1,000 adds a message quoting both amounts.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > 0d)
                    strErrorTemp = strErrorTemp + @"* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) + @" should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value)) + (char)13 + (char)10;
                // Each BP amount is checked against its own head. Row 5 is checked against the
                // letable value here, and row 4 against gross salary in the next check. An amount
                // no larger than its head adds nothing.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + @"  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + (char)13 + (char)10;
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalGrossSalary.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + @"  should be fully offered in Schedule Salary Rs. " + Conversion.Val(txtTotalGrossSalary.Text) + (char)13 + (char)10;
                dblSchAL = 0;

                for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                    dblSchAL += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
                for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                    dblSchAL += Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
                dblSchAL += Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value);
                dblSchAL += Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value);
                dblSchAL += Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);
                dblSchAL += Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);
                dblSchAL += Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                dblSchAL += Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);

                // The extra non-zero test keeps this warning from firing when the BP amount is
                // zero, even if the capital gain box is negative.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) != 0d)
                {
                    strErrorTemp = strErrorTemp + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + @" cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + (char)13 + (char)10;
                }

                // These three checks are reminders rather than mismatches. Any positive amount in
                // the named field adds its note, whatever the other fields hold.
                if (Conversion.Val(txtDividend22e.Text) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Sr. No. 1A(ii) of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 36A. " + (char)13 + (char)10;

                if (Conversion.Val(txtTot562x.Text) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Sr. No. 1D of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 29B(b). " + (char)13 + (char)10;

                if (Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Schedule BP Sr.19 of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 22. " + (char)13 + (char)10;

                // The BP row 7 amount is compared with the sum of the three other-source boxes,
                // and that sum is printed in the message.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + @"  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text)) + (char)13 + (char)10;
                // The ceiling for BP row 28 includes the other-allowance box only when BP row 4 is
                // positive. For example, with row 4 at 100, allowance 50 and EI total 200, the
                // ceiling is 250, so a row 28 amount of 300 adds the warning. With row 4 at zero,
                // the ceiling would be 200.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > 0d)
                    dblSchAL = Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(txtISchEITotal.Text);
                else
                    dblSchAL = Conversion.Val(txtISchEITotal.Text);
                if (Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > dblSchAL)
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + @"  should be fully offered in Schedule EI Rs. " + dblSchAL + (char)13 + (char)10;


                // The limit is strict: 10,000,001 itself passes and 10,000,002 warns. Either audit
                // combo set to "Yes" silences the warning.
                if (Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) > 10000001d && !(string.Compare(cboSec44ABabYesNo.Text, "Yes") == 0 | string.Compare(cboTotalSalesExcOneCr.Text, "Yes") == 0))
                    strErrorTemp = strErrorTemp + "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.";
                if (Information.IsDate(strVerDate))
                {
                    // The & operators bind tighter than &&, so the month comparison runs only when
                    // the earlier tests pass, including IsDate on the form date. Only the
                    // two-digit months are compared. For example, 15/03/2024 against 10/03/2025
                    // gives no warning.
                    if (cboReturnType.Text.StartsWith("O") & string.Compare(txtReceiptNo.Text.Trim(), "") == 0 & Information.IsDate(mskFormDate.Text) && string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
                        strErrorTemp = strErrorTemp + "* Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text;
                }

                // The income threshold depends on the regime flag: 300,000 under the new regime
                // and 250,000 otherwise. In both cases the return must be "Original" with a code
                // starting "12-" and the fee box zero.
                if (blnNewTaxRegime)
                {
                    if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 300000d & Conversion.Val(txtInt234F.Text) == 0d)
                        strErrorTemp = strErrorTemp + "* Return Filed after due date and Fee u/s 234F is not paid.";
                }
                else if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 250000d & Conversion.Val(txtInt234F.Text) == 0d)
                    strErrorTemp = strErrorTemp + "* Return Filed after due date and Fee u/s 234F is not paid.";

                // This test uses the prefix "12" without the dash, so any code starting with those
                // two characters counts.
                if (cboReturnCode.Text.StartsWith("12") & string.Compare(cboNewTaxRegime.Text, "No") == 0)
                    strErrorTemp = strErrorTemp + "#.Old Tax Regime not applicable if Return filing after due date.";
                // All warnings gathered above are shown once, together. An empty string means
                // nothing is shown.
                if (string.Compare(strErrorTemp, "") != 0)
                    TPITRMod1.ShowErrorMessage(strErrorTemp);
            }
            catch (Exception exc)
            {
                // The label is passed by ref because LogError takes it that way. The project error
                // is set before logging and cleared after reporting.
                ProjectData.SetProjectError(exc);
                strErrorTemp = "frmITR3 - PicGenerateXML_Click";
                ClsError.LogError(ref strErrorTemp);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// The total is cleared to "" first, and Val("") is 0, so the sum restarts on every change.
        /// Column 4 of each non-empty row is added one at a time. Rows holding 100 and 250 leave
        /// "100" and then "350".
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// This does the same running total for the 54D grid, also from column 4, rewriting the box
        /// after each row.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// A positive amount goes to the other-income box and to setoff cell [13,1], and the loss
        /// cell [0,4] is set to 0. Zero or a negative amount zeroes both of those and puts the
        /// negated amount in [0,4]. For example, -500 leaves "500" there.
        /// </summary>
        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtIncomeFrmOthSrc.Text) > 0.0)
            {
                this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object)Conversion.Val(this.txtIncomeFrmOthSrc.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                this.txtOtherIncome.Text = Conversions.ToString(0);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(this.txtIncomeFrmOthSrc.Text));
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object)0;
            }
            // The special-rate box always mirrors the OS special-income total, whatever the sign
            // of the main amount.
            this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(this.txtOSTotSI.Text));
            // The negative branch of IIf is clamped to 0, so this is the special-income total plus
            // the positive part of the amount. With a total of 200, an amount of -500 gives 200
            // and an amount of 300 gives 500.
            this.txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOSTotSI.Text), Interaction.IIf(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(this.txtIncomeFrmOthSrc.Text))));
        }


        /// <summary>
        /// The setter moves the TextChanged subscription from the old control to the new one. A new
        /// EventHandler for the same method on the same form compares equal to the one added
        /// earlier, so -= removes it. The Synchronized attribute locks the setter while it runs.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get { return _txtITRUAck; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAck_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAck;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAck = value;
                tmp = _txtITRUAck;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Assigning this control wires its text changes to the handler that rebuilds the net
        /// amount payable.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAddiTaxLia_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAddiTaxLia;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAddiTaxLia = value;
                tmp = _txtITRUAddiTaxLia;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// The handler wired here has a name that differs from the property's. It is the aggregate
        /// calculation that also listens to the refund-issued box, the fee box and the DIN box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAggTaxLiaRefundNotIssue;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                tmp = _txtITRUAggTaxLiaRefundNotIssue;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// No handler is attached here. A change to the net amount therefore does not update the
        /// tax due by itself, which is why the aggregate handler calls the tax-due handler
        /// explicitly.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        /// <summary>
        /// Changing the tax-paid box reruns the tax-due calculation against the current net amount
        /// payable.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUTax140B_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUTax140B;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUTax140B = value;
                tmp = _txtITRUTax140B;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// This box has no handler. It is only written by the tax-due calculation and read by the
        /// acknowledgement.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return _txtITRUTotIncPartBTI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual TextBox txtITRUtotInconLastValidRet
		{
			get
			{
				return _txtITRUtotInconLastValidRet;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUtotInconLastValidRet = value;
			}
		}

        /// <summary>
        /// These backing fields are meant to be set only through their properties. Assigning a
        /// field directly would skip the TextChanged wiring done in the setters.
        /// </summary>
        private System.Windows.Forms.TextBox _txtITRUAck;

        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        private System.Windows.Forms.TextBox _txtITRUTax140B;

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;



        /// <summary>
        /// Recomputes the additional liability from the tax base: refund-not-issued plus
        /// refund-issued minus the fee box. The rate comes from the tax-return combo's index, with
        /// a higher rate when the DIN box has text after trimming. The four pairs are 0.25/0.35,
        /// 0.5/0.6, 0.6/0.7, and 0.7/0.8 for any other index, including -1 when nothing is
        /// selected.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {

            // Both boxes are cleared before the new figures go in. The write to the
            // additional-liability box raises its TextChanged, so the net amount is briefly
            // recomputed with zero.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);


            // The fee box is subtracted only here. The net amount payable adds the two aggregate
            // boxes without it.
            double Tax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (Tax > 0)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round on a double rounds halves to even. A base of 1,002 at 0.25 gives
                    // 250.5, which becomes 250. With DIN text, 1,002 at 0.35 gives 350.7, which
                    // becomes 351.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.25d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.35d));
                    }
                }

                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.5d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.6d));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {

                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.6d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.7d));
                    }
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.7d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.8d));
                    }
                }
            }
            else
            {
                // A base of zero or below gives no additional liability, whatever the combo or DIN
                // box hold.
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // These explicit calls run in a fixed order: the net amount first, then the tax due,
            // which reads the new net amount. TextChanged fires only when the text actually
            // changes, and the net box has no handler, so without these calls the tax due could
            // stay stale.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }


        /// <summary>
        /// This handler is wired to both the acknowledgement box and the date box. An edit to
        /// either one keeps both copies, the receipt number and the return date, in step.
        /// </summary>
        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        /// <summary>
        /// Adds the two aggregate boxes and the additional liability. For example, 1,000 + 0 + 250
        /// gives 1,250.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));

        }

        /// <summary>
        /// The tax due is the net amount minus tax already paid, and it never goes below zero. For
        /// example, 1,250 less 1,500 gives -250, which is stored as 0.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }

        }

        /// <summary>
        /// The combo has no handler, so picking another index does not recompute the additional
        /// liability until one of the amount boxes or the DIN box changes.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboITRUTaxReturn; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxReturn = value;
            }
        }

        /// <summary>
        /// The date box reuses the acknowledgement handler, so a date edit also recopies the
        /// acknowledgement number.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtITRUAck_TextChanged);
                System.Windows.Forms.MaskedTextBox tmp = _mskITRUDate;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _mskITRUDate = value;
                tmp = _mskITRUDate;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

		/// <summary>
		/// This is the same move-the-subscription pattern, written with method groups and null
		/// checks instead of local delegates.
		/// </summary>
		internal virtual TextBox txtDINNo
		{
			get
			{
				return _txtDINNo;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtDINNo != null)
				{
					_txtDINNo.TextChanged -= txtDINNo_TextChanged;
				}

				_txtDINNo = value;
				if (_txtDINNo != null)
				{
					_txtDINNo.TextChanged += txtDINNo_TextChanged;
				}
			}
		}

        /// <summary>
        /// The fee box feeds the aggregate calculation, where it reduces the tax base before the
        /// rate applies.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get { return _txtITRU234F; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRU234F;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRU234F = value;
                tmp = _txtITRU234F;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// The refund-issued box is part of both the tax base and the net amount payable, so any
        /// edit reruns the whole chain.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }

            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                System.Windows.Forms.TextBox tmp = _txtITRUAggTaxLiaRefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged -= value1;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                tmp = _txtITRUAggTaxLiaRefundIssue;
                if (tmp is object)
                {
                    tmp.TextChanged += value1;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private System.Windows.Forms.MaskedTextBox _mskITRUDate;

        private TextBox _txtDINNo;

        private System.Windows.Forms.TextBox _txtITRU234F;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;

        /// <summary>
        /// The DIN box only switches between the two rates of each pair, so any change to it reruns
        /// the full aggregate calculation.
        /// </summary>
        private void txtDINNo_TextChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }


		
		/// <summary>
		/// Clears the form before filling it from the database, so no value from an earlier load
		/// survives. The two regime combos are locked, and the label records where the data came
		/// from. An exception is logged under a fixed label.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				this.Cursor = Cursors.WaitCursor;
				ClearForm();
				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;
				FillfromDataBase();
				this.Cursor = Cursors.Default;
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string strFormName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        /// <summary>
        /// Operators.CompareString with false is a binary comparison, so only a truly empty PAN is
        /// rejected. The wait cursor covers the preview call.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            this.Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            this.Cursor = Cursors.Default;
        }

		/// <summary>
		/// Unlike the other deduction grids, this one sums column 3. The total is cleared to ""
		/// first, so it restarts from zero on every change.
		/// </summary>
		private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalDeduction54EC.Text = "";
			for (int i = 0; i <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
			}
		}

        /// <summary>
        /// This sums column 4 of every non-empty row of the 54GA grid, rewriting the box after each
        /// row.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[IntRowNum, 4].Value));
        }

        /// <summary>
        /// This sums column 4 of every non-empty row of the 54G grid the same way.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[IntRowNum, 4].Value));
        }

        /// <summary>
        /// Moving forward past the last cell adds one row, so the grid grows as entries are made.
        /// The checked addition throws if the count would overflow.
        /// </summary>
        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprDeduction_Sheet1.RowCount = checked(sprDeduction_Sheet1.RowCount + 1);
        }

        /// <summary>
        /// Four totals are rebuilt from zero on each change. Column 1 feeds the total claimed and
        /// column 2 the total allowed. Column 2 also goes to the first group when the trimmed code
        /// is exactly 80G, 80GGA or 80GGC (case-sensitive), and to the second group otherwise. For
        /// example, 80G with 1,000/500 and 80C with 2,000/1,500 give 500 and 1,500, and totals of
        /// 3,000 and 2,000.
        /// </summary>
        private void sprDeduction_Change(object sender, ChangeEventArgs e)
        {

            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);

            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;

            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
            {
                string text = sprDeduction_Sheet1.Cells[I, 0].Text.Trim();
                if (string.Compare(text, "80G", false) == 0 || string.Compare(text, "80GGA", false) == 0 || string.Compare(text, "80GGC", false) == 0)
                {
                    txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
                }
                else
                {
                    txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
                }

                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 1].Value));
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
            }

        }

        /// <summary>
        /// Sets the amount cell's note from the code chosen in column 0. The default case clears
        /// the note, so changing the code never leaves an old hint behind. For 80DD, 80DDB and 80U,
        /// the sheet is passed by ref and then assigned back, because the helper may replace the
        /// reference it receives.
        /// </summary>
        private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strDedType = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
            FarPoint.Win.Spread.SheetView sheet;
            switch (strDedType ?? "")
            {
                case "80CCG":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                        break;
                    }

                case "80DD":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DD", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80DDB":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DDB", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80CCDEmployeeOrSE":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                        break;
                    }

                case "80CCDEmployer":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
                        break;
                    }

                case "80U":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80U", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                default:
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
                        break;
                    }
            }
        }

        /// <summary>
        /// Records this grid in the shared activeSpread field, so code elsewhere that reads that
        /// field acts on the grid last clicked.
        /// </summary>
        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        /// <summary>
        /// As with the deduction grid, advancing past the last cell appends one row.
        /// </summary>
        private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprOtherExemptDetails_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Column 2 is summed as doubles, and adding "" turns each partial sum back into text for
        /// the box. The loop bound is a short, so row indexes beyond its range are not reached.
        /// </summary>
        private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtOtherExemptIncome.Text = "";
            var loopTo = (short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                this.txtOtherExemptIncome.Text = Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.sprOtherExemptDetails_Sheet1.Cells[i, 2].Value) + "";
        }

        /// <summary>
        /// The order of these lines matters. Cell [5,6] (rows 2 to 4) and cell [16,6] (rows 8 to
        /// 15) are written before [17,6] reads them. [17,6] is written before [19,6], and [19,6],
        /// [26,6] and [39,6] all come before [41,6] subtracts them. For example, rows 2 to 4
        /// holding 100, 20 and 5 give 125 in [5,6].
        /// </summary>
        private void sprTrading_Change(object sender, ChangeEventArgs e)
        {
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString((Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value))) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // The trading result plus cell [43,6] becomes the first profit and loss amount. The
            // profit and loss handler is then called directly, so that grid's totals update in the
            // same step.
            sprPLAccount_Sheet1.Cells[0, 6].Value = (Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value)));
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// Keeps the Chapter VI-A box equal to the numeric value of the allowable total. Because
        /// the deduction grid rewrites that total on every edit, this box follows it.
        /// </summary>
        private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text));
        }
    }
}
