/*
 * Windows Forms handlers and control members for an ITR-7 return screen. The toolbar handlers fill
 * the form from the computation, write or import the return as JSON, build acknowledgement and
 * preview documents by filling Syncfusion DocIO bookmarks, and save the return under the shared
 * DBPath folder. They share TPITRMod1 module state such as strAY, strsql, intAssesseeNo, DBPath
 * and activeSpread. Grid handlers split a picked "code - description" entry across two columns and
 * add a row whenever the user advances. TextChanged handlers rebuild totals with Conversion.Val.
 * In the updated-return chain, property setters attach handlers so that a change to any input
 * recomputes the aggregates, then the additional tax from the cboITRUTaxReturn index, then net
 * payable and finally tax due.
 */
using Application = System.Windows.Forms.Application;
using System.Data.OleDb;
using System.Drawing.Imaging;
using System.Resources;
using System.Runtime.InteropServices;
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using File = System.IO.File;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;
using Microsoft.CSharp;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MsgBoxStyle = Microsoft.VisualBasic.MsgBoxStyle;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Strings = Microsoft.VisualBasic.Strings;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Diagnostics.Eventing.Reader;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime;
using System.Security.Cryptography;
using System.Security.Policy;
using System.Windows.Forms;
using System.Xml.Serialization;
using System;
using VB = Microsoft.VisualBasic;
using static BriteRex.API21.ITR7U_24MainJson;
using static BriteRex.API21.ITR7_25MainJson;
using static ElveTra.TPITRMod1;
using static Microsoft.VisualBasic.Conversion;

// Members that the files of frmITR7_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR7_24
    {

        /// <summary>
        /// Untyped list created once per form instance, so anything added to it stays for as long
        /// as the form lives unless it is cleared.
        /// </summary>
        ArrayList ArrPartBT1AppItem = new ArrayList();
        /// <summary>
        /// String field that is null until something assigns it.
        /// </summary>
        private string ITRDetailsTag;
		/// <summary>
		/// Fills the form from the computation data. It sets the wait cursor, clears the form,
		/// loads, and then marks the source label in blue. There is no try/catch, so an exception
		/// from ClearForm or FillFromDataBase leaves the wait cursor showing and the label
		/// unchanged.
		/// </summary>
		private void PicFillFrmComputation_Click(System.Object sender, System.EventArgs e)
		{
			this.Cursor = Cursors.WaitCursor;
			// The form is cleared before filling, so any manual edits are lost.
			ClearForm();
			// The return value is not read, so the label says "Filled From Computation" whatever
			// the fill reports.
			FillFromDataBase();
			this.Cursor = Cursors.Default;
			// The label records where the current figures came from. The import and save handlers
			// overwrite it with their own text and colour.
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
		}

		/// <summary>
		/// Writes the return as a JSON file chosen by the user. It passes four gates in order
		/// (assessment year, demo revision count, licence check, save dialog), then writes the
		/// file, runs validation, and finally warns about refund bank accounts that are also held
		/// by other assessees. Any exception along the way goes to the single catch at the end.
		/// </summary>
		private void PicGenerateJson_Click(System.Object sender, System.EventArgs e)
		{
			try
			{
				// This is an ordinal string compare, so any AY text that sorts at or after
				// "2026-27" is sent to OldITRMsg.
				if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
				{
					OldITRMsg();
					return;
				}

				// Reads the DatabaseVersion table to get the demo counter. The Revision text of
				// the first row is parsed with Val and rounded, and only a value above 10 blocks
				// generation. For example, "10" passes, "11" stops, and "10.6" rounds to 11 and
				// stops.
				strsql = "Select * from DatabaseVersion";
				// Rows[0] must exist. With an empty DatabaseVersion table this line throws, and
				// the catch below handles it.
				if (Math.Round(Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
				{
					// Generation stops after this message and no file or dialog is produced.
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Ltd - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
					return;
				}
				// The licence check receives the return-code text. A false result ends the handler
				// without any message from this method.
				if (!Connect.CheckFreeLicense(cboReturnCode.Text))
				{
					return;
				}
				// The two save handlers set this flag to true, so it records whether the last pass
				// was a save or a JSON generation. It is cleared here before the dialog opens.
				blnSaveReturn = false;
				SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
				// The initial folder comes from the dtOption row whose KeyName is 'XMLFolder', and
				// it is used only if that folder exists on disk. Otherwise the dialog opens in its
				// own default location.
				if (TPITRMod1.dtOption.Rows.Count > 0)
				{
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        {
                            SaveFileDialog1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                        }
                    }
				}
				SaveFileDialog1.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
				SaveFileDialog1.FilterIndex = 0;
				// The file name depends on the return-type index: 1 adds "R", 2 adds "T", 3 adds
				// "P", and any other index, including 0 and -1, adds nothing after "7". Example:
				// assessee "XYZ", PAN text "P1" and AY "2025-26" at index 1 give "XYZ_P17R2025".
				// dtAssesseeInfo must already hold a row, or Rows[0] throws into the catch below.
				if (cboReturnType.SelectedIndex == 1)
				{
					// The file name is the assessee name, an underscore, the PAN, then "7" plus a
					// type letter chosen by return type index, then the first four characters of
					// the AY.
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7R" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 2)
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7T" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else if (cboReturnType.SelectedIndex == 3)
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7P" + Strings.Left(TPITRMod1.strAY, 4);
				}
				else
				{
					SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7" + Strings.Left(TPITRMod1.strAY, 4);
				}
				// Cancel leaves strITRFile unchanged. blnSaveReturn has already been reset by this
				// point.
				if (SaveFileDialog1.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}
				// strITRFile is set only after the user confirms the dialog, and it holds the path
				// chosen there.
				strITRFile = SaveFileDialog1.FileName;
				// The validation pass below runs only after the JSON file has been written.
				GenerateJSon(SaveFileDialog1.FileName);

				// The validation result is not read here, so the bank-account check below runs
				// whatever it returns.
				CheckJsonForValidation(1);

				// The same variable holds first the matching assessee name and then the full
				// warning text built from it.
				string assessName = "";
				// The counter is a short with checked conversion. An empty sheet gives an upper
				// bound of -1 and no passes, and a row count beyond the short range would throw
				// into the catch.
				for (short introw = 0; introw <= checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1)); introw = checked((short)unchecked(introw + 1)))
				{

					// Only rows whose column 3 reads exactly "Yes" (case-sensitive) are checked
					// against other assessees' bank records.
					if (Operators.CompareString(sprSchBA_Sheet1.Cells[(int)introw, 3].Text, "Yes", false) == 0)
					{
						// Single quotes in the account number are doubled so the SQL literal stays
						// intact.
						TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[(int)introw, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
						// The lookup excludes the current assessee number, so the account matches
						// only when another assessee holds it.
						assessName = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
						// A non-empty result means at least one other assessee shares the account.
						// A warning is shown for each such row and the loop continues.
						if (Operators.CompareString(assessName, "", false) != 0)
						{
							// The name appears twice in the message: once at the start before "#."
							// and once inside quotes.
							assessName = assessName + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + assessName.ToString() + "' please check.";
							_ = Interaction.MsgBox(assessName, MsgBoxStyle.Information, null);
						}
					}
				}
			}
			catch (System.Exception ex)
			{
				// Any failure in this handler is logged and reported here. The user gets no other
				// message from this method.
				ProjectData.SetProjectError(ex);
				Exception SaveDetError = ex;

				// The procedure name is passed by ref to the error logger, which then reports the
				// logged error.
				string strMod;
				strMod = "frmITR7 - PicGeneratJson";
				ClsError.LogError(ref strMod);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        /// <summary>
        /// Imports a return from a JSON file the user picks. Cancelling returns before anything is
        /// cleared, so the form keeps its current data.
        /// </summary>
        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                var dlgCopy = new System.Windows.Forms.OpenFileDialog();
                {
                    dlgCopy.DefaultExt = ".json";
                    // Only .json files are listed. DefaultExt adds ".json" to a name typed without
                    // an extension.
                    dlgCopy.Filter = "json File (*.json)|*.json";
                }

                if (dlgCopy.ShowDialog() == System.Windows.Forms.DialogResult.Cancel)
                {
                    return;
                }

                // Clearing before the import means any field that the JSON does not set is left
                // blank, not kept from the previous data.
                ClearForm();
                ImportFromJSon(dlgCopy.FileName);
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                Cursor = System.Windows.Forms.Cursors.Default;
                // The button that writes the imported figures back to the computation appears only
                // after an import that did not throw.
                btnSaveToComputation.Visible = true;
            }
            catch (Exception)
            {
                // The error is logged under this procedure name. The exception object itself is
                // not used.
                string strProcName = "frmITR7 - PicImportXML_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// Builds the acknowledgement document from the template by writing form values into named
        /// bookmarks. It then saves it as .docx and either converts it to PDF or opens it,
        /// depending on chkPDF.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
        {
            try
            {
                // The PAN is needed before anything else, because it is part of the output file
                // name and is written one character per bookmark.
                if (Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                    return;
                }
                // The wait cursor is set only after the PAN check, so an empty PAN returns with
                // the normal cursor.
                Cursor = System.Windows.Forms.Cursors.WaitCursor;
                // Fills the template's bookmarks. MoveToBookmark followed by InsertText puts text
                // at each named bookmark. The template must contain every name used here.
                var wordDocument1 = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                var Bookmarks = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument1);
                // This bold 11-point Times New Roman format is applied only to the texts whose
                // InsertText result is followed by ApplyCharacterFormat. Other texts keep the
                // bookmark's own formatting.
                var font1 = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument1);
                font1.Bold = true;
                font1.FontSize = 11f;
                font1.FontName = "Times New Roman";
                {
                    // withBlock is only a shorter name for the same navigator. Each MoveToBookmark
                    // sets where the next InsertText writes.
                    var withBlock = Bookmarks;
                    withBlock.MoveToBookmark("AY");
                    // The AY and FY bookmarks both receive the assessment-year text. Only the FY
                    // copy is bolded.
                    withBlock.InsertText(Strings.Trim(TPITRMod1.strAY));
                    withBlock.MoveToBookmark("FY");
                    withBlock.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("ReceivedWithanks");
                    // The assessee name is written twice: trimmed into ReceivedWithanks and
                    // untrimmed into LastName.
                    withBlock.InsertText(Strings.Trim(txtAssesseeName.Text));
                    withBlock.MoveToBookmark("LastName");
                    withBlock.InsertText(txtAssesseeName.Text);
                    withBlock.MoveToBookmark("FormNumber");
                    // The form number is a fixed string and does not come from any control.
                    withBlock.InsertText("ITR-7U");
                    withBlock.MoveToBookmark("Status");
                    withBlock.InsertText(cboStatus.Text);
                    withBlock.MoveToBookmark("filed_us");
                    withBlock.InsertText(cboReturnCode.Text);
                    withBlock.MoveToBookmark("eAckNo");
                    withBlock.InsertText(txtOrgAckNo.Text);
                    withBlock.MoveToBookmark("PAN1");
                    // Each PAN character has its own bookmark. Mid gives an empty string past the
                    // end of the text, so a short PAN leaves the later boxes blank.
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
                    withBlock.MoveToBookmark("PAN2");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
                    withBlock.MoveToBookmark("PAN3");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
                    withBlock.MoveToBookmark("PAN4");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
                    withBlock.MoveToBookmark("PAN5");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
                    withBlock.MoveToBookmark("PAN6");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
                    withBlock.MoveToBookmark("PAN7");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
                    withBlock.MoveToBookmark("PAN8");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
                    withBlock.MoveToBookmark("PAN9");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
                    withBlock.MoveToBookmark("PAN10");
                    withBlock.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
                    // The four address lines, city, state and country go to their bookmarks one to
                    // one, as plain text without trimming.
                    withBlock.MoveToBookmark("FlatDoorBuilding");
                    withBlock.InsertText(txtAddress1.Text);
                    withBlock.MoveToBookmark("NameOfPremises");
                    withBlock.InsertText(txtAddress2.Text);
                    withBlock.MoveToBookmark("RoadStreet");
                    withBlock.InsertText(txtAddress3.Text);
                    withBlock.MoveToBookmark("AreaLocality");
                    withBlock.InsertText(txtAddress4.Text);
                    withBlock.MoveToBookmark("TownCity");
                    withBlock.InsertText(txtCity.Text);
                    withBlock.MoveToBookmark("State");
                    withBlock.InsertText(cboState.Text);
                    withBlock.MoveToBookmark("Country");
                    withBlock.InsertText(cboCountry.Text);
                    // The PIN is written one character per bookmark, in the same way as the PAN,
                    // so a PIN shorter than six characters leaves the last boxes blank.
                    withBlock.MoveToBookmark("PIN1");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
                    withBlock.MoveToBookmark("PIN2");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
                    withBlock.MoveToBookmark("PIN3");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
                    withBlock.MoveToBookmark("PIN4");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
                    withBlock.MoveToBookmark("PIN5");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
                    withBlock.MoveToBookmark("PIN6");
                    withBlock.InsertText(Strings.Mid(txtPIN.Text, 6, 1));
                    // Starts empty, so the IPAddress bookmark receives an empty string when the
                    // host has no IPv4 address.
                    string strIPAddr = string.Empty;
                    // Goes through the local host addresses and keeps the last IPv4 one. It stays
                    // empty if the host has none.
                    var strarr = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                    int i = 0;
                    while (i < strarr.Length)
                    {
                        var strar = strarr[i];
                        if (strar.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        {
                            strIPAddr = strar.ToString();
                        }

                        i += 1;
                    }

                    // The date is copied from the masked box exactly as displayed, mask characters
                    // included, without parsing.
                    withBlock.MoveToBookmark("AckDate");
                    withBlock.InsertText(mskRetDate.Text).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("IPAddress");
                    withBlock.InsertText(strIPAddr).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("AckPan");
                    // The verification PAN comes from its own box, separate from the assessee PAN
                    // used above and in the file name.
                    withBlock.InsertText(txtVerfPAN.Text).ApplyCharacterFormat(font1);
                    withBlock.MoveToBookmark("VerifiedPerson");
                    withBlock.InsertText(txtFullName.Text).ApplyCharacterFormat(font1);
                    // Ack1a is filled only when the business schedule result in row 54, column 4
                    // is negative. Otherwise the bookmark is left as it is in the template.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value) < 0d)
                    {
                        withBlock.MoveToBookmark("Ack1a");
                        withBlock.InsertText(Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value).ToString());
                    }

                    // These amounts are copied as the boxes' text with no parsing or formatting,
                    // so whatever is displayed is what appears in the document.
                    withBlock.MoveToBookmark("Ack1b");
                    withBlock.InsertText(txtGrossTotalIncome.Text);
                    withBlock.MoveToBookmark("Ack1e");
                    withBlock.InsertText(txtITRUAmtPayable.Text);
                    withBlock.MoveToBookmark("Ack1f");
                    withBlock.InsertText(txtITRUAddiTaxLia.Text);
                    withBlock.MoveToBookmark("Ack1g");
                    withBlock.InsertText(txtITRUNetAmtPayable.Text);
                    withBlock.MoveToBookmark("Ack1h");
                    withBlock.InsertText(txtITRUTax140B.Text);
                    // Ack1i shows tax due with "(+)" in front, or else a refund with "(-)" in
                    // front, or else 0. Tax due is checked first.
                    if (Conversion.Val(txtITRUTaxDue.Text) > 0d)
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("(+)" + txtITRUTaxDue.Text);
                    }
                    else if (Conversion.Val(txtRefund.Text) > 0d)
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("(-)" + txtRefund.Text);
                    }
                    else
                    {
                        withBlock.MoveToBookmark("Ack1i");
                        withBlock.InsertText("0");
                    }
                }

                // The output name is the PAN, then "Ack20U AY ", then the first four characters of
                // the assessment year. The PDF conversion is given the same path without ".docx".
                wordDocument1.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                // With chkPDF ticked, the saved .docx is handed to ConvertPDF. Otherwise the .docx
                // itself is opened.
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString());
                }
                else
                {
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"Ack20U AY " + Strings.Left(TPITRMod1.strAY, 4).ToString() + ".docx");
                }

                // The cursor is set back only on success. After an exception the wait cursor stays
                // on.
                Cursor = System.Windows.Forms.Cursors.Default;
            }
            catch (Exception ex)
            {
                // Failures are logged and reported under this procedure name. The document may
                // already have been partly written or saved at that point.
                string stemp = "frmITR7 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref stemp);
                ClsError.ReportErrors();
            }
        }


        /// <summary>
        /// Builds the full return preview from the ITR7-26 template. A series of section routines
        /// fills bookmarks in one shared document, which is then saved under the PAN and financial
        /// year and either converted to PDF or opened.
        /// </summary>
        private void PicPreview_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                // The wait cursor is set before the PAN check, so the empty-PAN return leaves it
                // showing.
                this.Cursor = Cursors.WaitCursor;
                // The PAN is part of the output file name, so an empty PAN stops the preview
                // before any document is built.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    MessageBox.Show("Enter PAN of the Assessee after that click here.", Application.ProductName, MessageBoxButtons.OK);
                    return;
                }

                this.Cursor = Cursors.WaitCursor;

                // Holds the template path. The constructor below builds the same path again on its
                // own.
                string word_rt = Application.StartupPath + "\\Report\\ITR7-26";

                // The template path has no extension, and FormatType.Automatic lets DocIO detect
                // the format from the file content.
                WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR7-26", Syncfusion.DocIO.FormatType.Automatic);
                BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
                // Two 9-point Times New Roman formats are built, bold and plain. Every section
                // routine receives the bold one, and only WordHP also receives the plain one.
                WCharacterFormat paraFormatBold = new WCharacterFormat(doc);
                WCharacterFormat paraFormatSimple = new WCharacterFormat(doc);
                paraFormatBold.Bold = true;
                paraFormatBold.FontSize = 9f;
                paraFormatBold.FontName = "Times New Roman";
                paraFormatSimple.Bold = false;
                paraFormatSimple.FontSize = 9f;
                paraFormatSimple.FontName = "Times New Roman";

                // Each section routine fills its own bookmarks in the same document. All of them
                // must run before the Save below, or their content is left out.
                WordPI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordLA_ET_VC_AI_ER(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordCG_OS_OA_BP(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                Word115TD_BTI_BTII(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordBS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordI_J_K(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordEC_IE(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordHP(ref bookmarksNavigator, ref paraFormatBold, ref doc, ref paraFormatSimple);
                WordCYLA_PTI_SI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordIT_TDS_TCS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordVerification(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFSI_TR_SH_BA(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFA(ref bookmarksNavigator, ref paraFormatBold, ref doc);

                // The file name combines the PAN and the financial year. A later preview for the
                // same PAN and year overwrites the earlier file.
                doc.Save(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                if (chkPDF.Checked)
                {
                    // The path is passed without ".docx", and the conversion works from the
                    // document saved just above.
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
                }
                else
                {
                    // Process.Start opens the document with whatever program the system associates
                    // with .docx.
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // Sets the VB project error state so that ClsError can read it. It is cleared
                // again after logging.
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR7 - PicPreview_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }



        }

	/// <summary>
	/// Saves the return as a JSON file under DBPath\ITR. It runs a year gate, checks that DBPath is
	/// set, picks a type suffix, makes sure the folder exists, replaces any older file, writes, and
	/// optionally copies the file into the database.
	/// </summary>
	private void PicSave_Click_1(object sender, EventArgs e)
	{
		try
		{
			// The flag is set before any check, so it stays true even when the year or path check
			// returns early.
			blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
			{
				TPITRMod1.OldITRMsg();
				return;
			}
			// Holds the full target path without an extension. The JSON writer and the database
			// copy both receive this same string.
			string text;
			if (Operators.CompareString(TPITRMod1.DBPath, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.");
				return;
			}
			// Return types are matched by exact, case-sensitive text: "Revised" adds "R",
			// "Rectification" adds "I", "Defective Return u/s139(9)" adds "D", and any other text
			// adds nothing. Example: assessee 12, AY "2024-25", Revised gives DBPath\ITR\ITR-7 12
			// 2024-25R.
			if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			}
			else
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			}
			// The ITR folder is created if missing. The VB FileSystem CreateDirectory call also
			// creates any missing parent folders.
			string text2 = TPITRMod1.DBPath + "\\ITR";
			if (!FileSystem.DirectoryExists(text2))
			{
				FileSystem.CreateDirectory(text2);
			}
			// An older file of the same name is removed first, so the write below starts from
			// nothing.
			if (FileSystem.FileExists(text))
			{
				FileSystem.DeleteFile(text);
			}
			// A false result shows the error message, but the steps after it still run.
			if (!GenerateJSon(text))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			// When blnSaveinDB is on, the same file is stored in the database under the key
			// "ITR7".
			if (TPITRMod1.blnSaveinDB)
			{
				new clsSaveXMLtoDB().savefilestoDB("ITR7", text);
			}
			// A red "Data Saved" marks the form as saved. The fill handlers use blue for their own
			// label text.
			lblFillFrom.Text = "Data Saved";
			lblFillFrom.ForeColor = Color.Red;
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			string ProcedureName = "frmITR7 - PicSave_Click";
			ClsError.LogError(ref ProcedureName);
			ClsError.ReportErrors();
			ProjectData.ClearProjectError();
		}
	}
        /// <summary>
        /// Private control fields behind the form's controls. Each holds one WinForms or FarPoint
        /// control and is null until it is assigned.
        /// </summary>
        private System.Windows.Forms.Button _Button2;

        private CheckBox _ChkuploadITR;

        private ComboBox _ComboBox6;

        private ComboBox _ComboBox7;

        private FarPoint.Win.Spread.FpSpread _FpSpread3;

        private FarPoint.Win.Spread.FpSpread _FpSpread4;

        private System.Windows.Forms.GroupBox _GroupBox3;

        private System.Windows.Forms.TabControl _ITRTab;

        private System.Windows.Forms.Label _Label10;

        private System.Windows.Forms.Label _Label11;

        private System.Windows.Forms.Label _Label12;

        private System.Windows.Forms.Label _Label13;

        private System.Windows.Forms.Label _Label14;

        private System.Windows.Forms.Label _Label15;

        private Label _Label155;

        private System.Windows.Forms.Label _Label16;

        private System.Windows.Forms.Label _Label17;

        private System.Windows.Forms.Label _Label18;

        private System.Windows.Forms.Label _Label19;

        private System.Windows.Forms.Label _Label190;

        private System.Windows.Forms.Label _Label191;

        private System.Windows.Forms.Label _Label192;

        private Label _Label2;

        private System.Windows.Forms.Label _Label20;

        private global::System.Windows.Forms.Label _Label208;

        private System.Windows.Forms.Label _Label21;

        private System.Windows.Forms.Label _Label216;

        private System.Windows.Forms.Label _Label22;

        private System.Windows.Forms.Label _Label23;

        private System.Windows.Forms.Label _Label24;

        private System.Windows.Forms.Label _Label25;

        private System.Windows.Forms.Label _Label26;

        private System.Windows.Forms.Label _Label27;

        private System.Windows.Forms.Label _Label28;

        private Label _Label29;

        private System.Windows.Forms.Label _Label3;

        private Label _Label30;

        private Label _Label31;

        private Label _Label32;

        private System.Windows.Forms.Label _Label33;

        private global::System.Windows.Forms.Label _Label34;

        private global::System.Windows.Forms.Label _Label343;

        private global::System.Windows.Forms.Label _Label346;

        private global::System.Windows.Forms.Label _Label347;

        private global::System.Windows.Forms.Label _Label348;

        private global::System.Windows.Forms.Label _Label349;

        private global::System.Windows.Forms.Label _Label351;

        private global::System.Windows.Forms.Label _Label352;

        private global::System.Windows.Forms.Label _Label353;

        private global::System.Windows.Forms.Label _Label354;

        private Label _Label355;

        private Label _Label356;

        private Label _Label357;

        private Label _Label358;

        private Label _Label359;

        private global::System.Windows.Forms.Label _Label360;

        private global::System.Windows.Forms.Label _Label361;

        private global::System.Windows.Forms.Label _Label362;

        private global::System.Windows.Forms.Label _Label363;

        private Label _Label364;

        private Label _Label365;

        private Label _Label366;

        private Label _Label367;

        private Label _Label368;

        private Label _Label369;

        private Label _Label370;

        private global::System.Windows.Forms.Label _Label371;

        private System.Windows.Forms.Label _Label372;

        private global::System.Windows.Forms.Label _Label376;

        private System.Windows.Forms.Label _Label379;

        private System.Windows.Forms.Label _Label380;

        private System.Windows.Forms.Label _Label381;

        private System.Windows.Forms.Label _Label383;

        private System.Windows.Forms.Label _Label384;

        private Label _Label386;

        private System.Windows.Forms.Label _Label387;

        private System.Windows.Forms.Label _Label388;

        private global::System.Windows.Forms.Label _Label389;

        private System.Windows.Forms.Label _Label390;

        private System.Windows.Forms.Label _Label391;

        private Label _Label392;

        private Label _Label393;

        private System.Windows.Forms.Label _Label397;

        private Label _Label398;

        private Label _Label399;

        private System.Windows.Forms.Label _Label4;

        private System.Windows.Forms.Label _Label400;

        private System.Windows.Forms.Label _Label401;

        private System.Windows.Forms.Label _Label402;

        private Label _Label403;

        private Label _Label404;

        private Label _Label405;

        private Label _Label406;

        private Label _Label407;

        private System.Windows.Forms.Label _Label408;

        private Label _Label409;

        private Label _Label410;

        private System.Windows.Forms.Label _Label411;

        private Label _Label412;

        private Label _Label413;

        private System.Windows.Forms.Label _Label414;

        private Label _Label415;

        private Label _Label416;

        private Label _Label417;

        private Label _Label419;

        private Label _Label420;

        private Label _Label421;

        private Label _Label422;

        private Label _Label423;

        private System.Windows.Forms.Label _Label426;

        private Label _Label427;

        private Label _Label428;

        private Label _Label429;

        private Label _Label430;

        private System.Windows.Forms.Label _Label431;

        private Label _Label432;

        private Label _Label433;

        private Label _Label434;

        private Label _Label435;

        private Label _Label436;

        private Label _Label437;

        private Label _Label438;

        private Label _Label439;

        private System.Windows.Forms.Label _Label47;

        private Label _Label48;

        private Label _Label49;

        private System.Windows.Forms.Label _Label5;

        private Label _Label50;

        private System.Windows.Forms.Label _Label51;

        private Label _Label510;

        private Label _Label511;

        private System.Windows.Forms.Label _Label514;

        private System.Windows.Forms.Label _Label515;

        private System.Windows.Forms.Label _Label516;

        private System.Windows.Forms.Label _Label517;

        private System.Windows.Forms.Label _Label518;

        private System.Windows.Forms.Label _Label519;

        private System.Windows.Forms.Label _Label520;

        private System.Windows.Forms.Label _Label521;

        private System.Windows.Forms.Label _Label522;

        private System.Windows.Forms.Label _Label523;

        private System.Windows.Forms.Label _Label524;

        private System.Windows.Forms.Label _Label525;

        private System.Windows.Forms.Label _Label526;

        private System.Windows.Forms.Label _Label527;

        private System.Windows.Forms.Label _Label528;

        private System.Windows.Forms.Label _Label529;

        private System.Windows.Forms.Label _Label530;

        private System.Windows.Forms.Label _Label531;

        private System.Windows.Forms.Label _Label532;

        private System.Windows.Forms.Label _Label533;

        private Label _Label534;

        private Label _Label536;

        private System.Windows.Forms.Label _Label537;

        private global::System.Windows.Forms.Label _Label538;

        private System.Windows.Forms.Label _Label539;

        private System.Windows.Forms.Label _Label540;

        private System.Windows.Forms.Label _Label541;

        private System.Windows.Forms.Label _Label542;

        private System.Windows.Forms.Label _Label543;

        private Label _Label544;

        private System.Windows.Forms.Label _Label545;

        private System.Windows.Forms.Label _Label546;

        private System.Windows.Forms.Label _Label547;

        private System.Windows.Forms.Label _Label548;

        private Label _Label549;

        private Label _Label550;

        private Label _Label551;

        private Label _Label552;

        private Label _Label553;

        private Label _Label554;

        private Label _Label555;

        private System.Windows.Forms.Label _Label556;

        private System.Windows.Forms.Label _Label557;

        private System.Windows.Forms.Label _Label558;

        private System.Windows.Forms.Label _Label559;

        private System.Windows.Forms.Label _Label560;

        private System.Windows.Forms.Label _Label561;

        private Label _Label562;

        private global::System.Windows.Forms.Label _Label563;

        private global::System.Windows.Forms.Label _Label564;

        private global::System.Windows.Forms.Label _Label565;

        private global::System.Windows.Forms.Label _Label566;

        private global::System.Windows.Forms.Label _Label567;

        private global::System.Windows.Forms.Label _Label568;

        private global::System.Windows.Forms.Label _Label570;

        private global::System.Windows.Forms.Label _Label571;

        private global::System.Windows.Forms.Label _Label572;

        private global::System.Windows.Forms.Label _Label573;

        private global::System.Windows.Forms.Label _Label574;

        private global::System.Windows.Forms.Label _Label575;

        private global::System.Windows.Forms.Label _Label576;

        private global::System.Windows.Forms.Label _Label577;

        private global::System.Windows.Forms.Label _Label578;

        private global::System.Windows.Forms.Label _Label579;

        private global::System.Windows.Forms.Label _Label580;

        private global::System.Windows.Forms.Label _Label581;

        private global::System.Windows.Forms.Label _Label582;

        private global::System.Windows.Forms.Label _Label583;

        private global::System.Windows.Forms.Label _Label584;

        private global::System.Windows.Forms.Label _Label585;

        private global::System.Windows.Forms.Label _Label586;

        private global::System.Windows.Forms.Label _Label587;

        private global::System.Windows.Forms.Label _Label588;

        private global::System.Windows.Forms.Label _Label589;

        private Label _Label590;

        private System.Windows.Forms.Label _Label594;

        private System.Windows.Forms.Label _Label595;

        private System.Windows.Forms.Label _Label596;

        private System.Windows.Forms.Label _Label597;

        private System.Windows.Forms.Label _Label598;

        private System.Windows.Forms.Label _Label599;

        private System.Windows.Forms.Label _Label6;

        private Label _Label60;

        private System.Windows.Forms.Label _Label600;

        private System.Windows.Forms.Label _Label601;

        private System.Windows.Forms.Label _Label602;

        private System.Windows.Forms.Label _Label603;

        private Label _Label604;

        private Label _Label605;

        private Label _Label606;

        private Label _Label607;

        private Label _Label608;

        private Label _Label609;

        private System.Windows.Forms.Label _Label61;

        private Label _Label610;

        private Label _Label611;

        private Label _Label612;

        private System.Windows.Forms.Label _Label613;

        private Label _Label614;

        private Label _Label615;

        private Label _Label616;

        private Label _Label617;

        private Label _Label618;

        private Label _Label619;

        private Label _Label620;

        private Label _Label621;

        private Label _Label622;

        private System.Windows.Forms.Label _Label623;

        private Label _Label624;

        private System.Windows.Forms.Label _Label625;

        private System.Windows.Forms.Label _Label626;

        private System.Windows.Forms.Label _Label627;

        private System.Windows.Forms.Label _Label628;

        private System.Windows.Forms.Label _Label629;

        private Label _Label630;

        private Label _Label631;

        private Label _Label633;

        private Label _Label634;

        private Label _Label635;

        private Label _Label636;

        private Label _Label637;

        private Label _Label638;

        private Label _Label639;

        private Label _Label640;

        private Label _Label641;

        private Label _Label642;

        private Label _Label643;

        private Label _Label644;

        private Label _Label645;

        private Label _Label646;

        private Label _Label647;

        private Label _Label648;

        private System.Windows.Forms.Label _Label649;

        private System.Windows.Forms.Label _Label65;

        private System.Windows.Forms.Label _Label650;

        private System.Windows.Forms.Label _Label651;

        private System.Windows.Forms.Label _Label652;

        private System.Windows.Forms.Label _Label653;

        private System.Windows.Forms.Label _Label654;

        private Label _Label655;

        private Label _Label656;

        private Label _Label657;

        private Label _Label658;

        private Label _Label659;

        private System.Windows.Forms.Label _Label66;

        private System.Windows.Forms.Label _Label660;

        private Label _Label661;

        private Label _Label662;

        private Label _Label663;

        private Label _Label664;

        private Label _Label665;

        private Label _Label666;

        private System.Windows.Forms.Label _Label667;

        private System.Windows.Forms.Label _Label668;

        private System.Windows.Forms.Label _Label669;

        private System.Windows.Forms.Label _Label67;

        private System.Windows.Forms.Label _Label670;

        private System.Windows.Forms.Label _Label673;

        private System.Windows.Forms.Label _Label674;

        private System.Windows.Forms.Label _Label675;

        private Label _Label676;

        private Label _Label677;

        private Label _Label678;

        private Label _Label679;

        private Label _Label68;

        private Label _Label680;

        private System.Windows.Forms.Label _Label682;

        private System.Windows.Forms.Label _Label683;

        private System.Windows.Forms.Label _Label684;

        private System.Windows.Forms.Label _Label685;

        private System.Windows.Forms.Label _Label69;

        private System.Windows.Forms.Label _Label692;

        private System.Windows.Forms.Label _Label693;

        private System.Windows.Forms.Label _Label694;

        private System.Windows.Forms.Label _Label695;

        private System.Windows.Forms.Label _Label696;

        private System.Windows.Forms.Label _Label7;

        private System.Windows.Forms.Label _Label70;

        private System.Windows.Forms.Label _Label700;

        private System.Windows.Forms.Label _Label701;

        private System.Windows.Forms.Label _Label702;

        private System.Windows.Forms.Label _Label703;

        private System.Windows.Forms.Label _Label708;

        private System.Windows.Forms.Label _Label71;

        private System.Windows.Forms.Label _Label711;

        private System.Windows.Forms.Label _Label715;

        private System.Windows.Forms.Label _Label717;

        private System.Windows.Forms.Label _Label72;

        private System.Windows.Forms.Label _Label723;

        private System.Windows.Forms.Label _Label724;

        private System.Windows.Forms.Label _Label725;

        private System.Windows.Forms.Label _Label726;

        private System.Windows.Forms.Label _Label727;

        private System.Windows.Forms.Label _Label728;

        private System.Windows.Forms.Label _Label729;

        private Label _Label73;

        private System.Windows.Forms.Label _Label730;

        private System.Windows.Forms.Label _Label731;

        private System.Windows.Forms.Label _Label732;

        private System.Windows.Forms.Label _Label733;

        private System.Windows.Forms.Label _Label734;

        private System.Windows.Forms.Label _Label735;

        private System.Windows.Forms.Label _Label736;

        private System.Windows.Forms.Label _Label737;

        private System.Windows.Forms.Label _Label74;

        private System.Windows.Forms.Label _Label745;

        private System.Windows.Forms.Label _Label746;

        private System.Windows.Forms.Label _Label747;

        private System.Windows.Forms.Label _Label748;

        private System.Windows.Forms.Label _Label750;

        private System.Windows.Forms.Label _Label751;

        private System.Windows.Forms.Label _Label757;

        private System.Windows.Forms.Label _Label758;

        private System.Windows.Forms.Label _Label759;

        private Label _Label76;

        private System.Windows.Forms.Label _Label760;

        private System.Windows.Forms.Label _Label761;

        private System.Windows.Forms.Label _Label762;

        private System.Windows.Forms.Label _Label763;

        private System.Windows.Forms.Label _Label764;

        private System.Windows.Forms.Label _Label765;

        private System.Windows.Forms.Label _Label766;

        private System.Windows.Forms.Label _Label767;

        private System.Windows.Forms.Label _Label768;

        private System.Windows.Forms.Label _Label769;

        private Label _Label77;

        private System.Windows.Forms.Label _Label770;

        private System.Windows.Forms.Label _Label771;

        private global::System.Windows.Forms.Label _Label772;

        private global::System.Windows.Forms.Label _Label773;

        private global::System.Windows.Forms.Label _Label774;

        private System.Windows.Forms.Label _Label775;

        private global::System.Windows.Forms.Label _Label776;

        private Label _Label777;

        private Label _Label778;

        private System.Windows.Forms.Label _Label779;

        private Label _Label78;

        private System.Windows.Forms.Label _Label780;

        private System.Windows.Forms.Label _Label781;

        private System.Windows.Forms.Label _Label782;

        private System.Windows.Forms.Label _Label785;

        private Label _Label79;

        private Label _Label797;

        private System.Windows.Forms.Label _Label8;

        private Label _Label80;

        private System.Windows.Forms.Label _Label809;

        private Label _Label81;

        private Label _Label811;

        private Label _Label812;

        private System.Windows.Forms.Label _Label813;

        private System.Windows.Forms.Label _Label814;

        private System.Windows.Forms.Label _Label815;

        private System.Windows.Forms.Label _Label816;

        private System.Windows.Forms.Label _Label817;

        private System.Windows.Forms.Label _Label818;

        private System.Windows.Forms.Label _Label819;

        private Label _Label82;

        private System.Windows.Forms.Label _Label820;

        private System.Windows.Forms.Label _Label821;

        private System.Windows.Forms.Label _Label826;

        private System.Windows.Forms.Label _Label827;

        private Label _Label83;

        private global::System.Windows.Forms.Label _Label834;

        private global::System.Windows.Forms.Label _Label835;

        private Label _Label84;

        private Label _Label85;

        private global::System.Windows.Forms.Label _Label851;

        private global::System.Windows.Forms.Label _Label852;

        private global::System.Windows.Forms.Label _Label853;

        private global::System.Windows.Forms.Label _Label854;

        private global::System.Windows.Forms.Label _Label855;

        private System.Windows.Forms.Label _Label856;

        private System.Windows.Forms.Label _Label857;

        private System.Windows.Forms.Label _Label858;

        private System.Windows.Forms.Label _Label859;

        private Label _Label86;

        private System.Windows.Forms.Label _Label860;

        private System.Windows.Forms.Label _Label861;

        private System.Windows.Forms.Label _Label862;

        private System.Windows.Forms.Label _Label863;

        private System.Windows.Forms.Label _Label864;

        private System.Windows.Forms.Label _Label865;

        private Label _Label866;

        private Label _Label868;

        private Label _Label869;

        private Label _Label870;

        private Label _Label871;

        private System.Windows.Forms.Label _Label9;

        private System.Windows.Forms.Panel _Panel1;

        private System.Windows.Forms.Panel _Panel2;

        private System.Windows.Forms.Panel _Panel4;

        private System.Windows.Forms.PictureBox _PicDSC;

        private PictureBox _PicFillFrmComputation;

        private PictureBox _PicGenerateJson;

        private PictureBox _PicImportJson;

        private PictureBox _PicNonEReturnAckno;

        private PictureBox _PicPreview;

        private PictureBox _PicPrint;

        private System.Windows.Forms.PictureBox _PicSave;

        private PictureBox _PicUploadReturn;

        private PictureBox _PicValidateData;

        private FarPoint.Win.Spread.SheetView _SheetView3;

        private FarPoint.Win.Spread.SheetView _SheetView4;

        private FarPoint.Win.Spread.FpSpread _SprScheduleR;

        private FarPoint.Win.Spread.SheetView _SprScheduleR_Sheet1;

        private System.Windows.Forms.TabPage _TabPage1;

        private System.Windows.Forms.TabPage _TabPage10;

        private System.Windows.Forms.TabPage _TabPage11;

        private System.Windows.Forms.TabPage _TabPage12;

        private global::System.Windows.Forms.TabPage _TabPage13;

        private TabPage _TabPage14;

        private TabPage _TabPage17;

        private TabPage _TabPage18;

        private TabPage _TabPage19;

        private System.Windows.Forms.TabPage _TabPage2;

        private TabPage _TabPage20;

        private TabPage _TabPage22;

        private TabPage _TabPage25;

        private TabPage _TabPage27;

        private global::System.Windows.Forms.TabPage _TabPage28;

        private System.Windows.Forms.TabPage _TabPage29;

        private System.Windows.Forms.TabPage _TabPage4;

        private System.Windows.Forms.TabPage _TabPage5;

        private System.Windows.Forms.TabPage _TabPage6;

        private System.Windows.Forms.TabPage _TabPage7;

        private TabPage _TabPage8;

        private System.Windows.Forms.TabPage _TabPage9;

        private ToolTip _ToolTip1;

        private System.Windows.Forms.Button _btnITRDetails;

        private System.Windows.Forms.Button _btnLTCG9;

        private System.Windows.Forms.Button _btnSchAI;

        private Button _btnTenantDetails;

        private ComboBox _cbo22provisionFlag;

        private System.Windows.Forms.ComboBox _cbo92E;

        private ComboBox _cboAccountingMethod;

        private ComboBox _cboAnnualReceipt;

        private global::System.Windows.Forms.ComboBox _cboAuditYesNo;

        private System.Windows.Forms.ComboBox _cboBankFlag;

        private System.Windows.Forms.ComboBox _cboCapacity;

        private System.Windows.Forms.ComboBox _cboCapacityReprYesNo;

        private ComboBox _cboChangeInAccounting;

        private ComboBox _cboCommercial;

        private System.Windows.Forms.ComboBox _cboCountry;

        private System.Windows.Forms.ComboBox _cboFSI;

        private global::System.Windows.Forms.ComboBox _cboFinishedGoods;

        private System.Windows.Forms.ComboBox _cboFirstReturnFlag;

        private System.Windows.Forms.ComboBox _cboIE2AnyIncomeTaxable;

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromBP;

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromCG;

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromHP;

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromOS;

        private global::System.Windows.Forms.ComboBox _cboOA;

        private System.Windows.Forms.ComboBox _cboPartB3Ia;

        private System.Windows.Forms.ComboBox _cboPartB3Ib;

        private System.Windows.Forms.ComboBox _cboPartB3Ic;

        private System.Windows.Forms.ComboBox _cboPartB3Id;

        private ComboBox _cboPublicUtility;

        private global::System.Windows.Forms.ComboBox _cboRawMaterial;

        private System.Windows.Forms.ComboBox _cboResStatus;

        private System.Windows.Forms.ComboBox _cboReturnCode;

        private System.Windows.Forms.ComboBox _cboReturnFurnished;

        private System.Windows.Forms.ComboBox _cboReturnType;

        private System.Windows.Forms.ComboBox _cboState;

        private System.Windows.Forms.ComboBox _cboStatus;

        private global::System.Windows.Forms.ComboBox _cboStockValuation;

        private ComboBox _cboTR;

        private ComboBox _cboYNOutsideIndia;

        private global::System.Windows.Forms.ComboBox _cboYesno;

        private ComboBox _cbofrm10;

        private CheckBox _chkAuto6;

        private System.Windows.Forms.CheckBox _chkERI;

        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private Button _cmdDetailsOfCoOwner;

        private System.Windows.Forms.GroupBox _grbITRDetails;

        private GroupBox _grbTenant;

        private GroupBox _grpITR2CoOwnProperty;

        private Label _lblDITLogin;

        private System.Windows.Forms.Label _lblDSCUseManual;

        private global::System.Windows.Forms.Label _lblER;

        private Label _lblFillFrom;

        private Label _lblITR7;

        private System.Windows.Forms.Label _lblInstruction;

        private System.Windows.Forms.Label _lblValidation;

        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        private global::System.Windows.Forms.MaskedTextBox _mskApprovalDate;

        private System.Windows.Forms.MaskedTextBox _mskDOB;

        private System.Windows.Forms.MaskedTextBox _mskDate;

        private MaskedTextBox _mskDate9A;

        private System.Windows.Forms.MaskedTextBox _mskDateOfFreshReg;

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        private System.Windows.Forms.TextBox _mskReprPAN;

        private System.Windows.Forms.MaskedTextBox _mskRetDate;

        private System.Windows.Forms.MaskedTextBox _mskSpecifiedDateUs115TD;

        private MaskedTextBox _mskfrm10Date;

        private PictureBox _picValidateJson;

        private System.Windows.Forms.Panel _pnlLTCG9;

        private FarPoint.Win.Spread.FpSpread _spr115BBI;

        private FarPoint.Win.Spread.SheetView _spr115BBI_Sheet1;

        private FpSpread _sprAdvanceTax;

        private SheetView _sprAdvanceTax_Sheet1;

        private FpSpread _sprAmtAccumulatedDetail;

        private FarPoint.Win.Spread.SheetView _sprAmtAccumulatedDetail_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

        private global::FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        private FpSpread _sprCurrYearSetoff;

        private SheetView _sprCurrYearSetoff_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprExmpIncomeUS1021;

        private FpSpread _sprHouseProperty;

        private SheetView _sprHouseProperty_Sheet1;

        private FpSpread _sprITR2CoOwnerProp;

        private SheetView _sprITR2CoOwnerProp_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        private FpSpread _sprITR2SchFAG;

        private SheetView _sprITR2SchFAG_Sheet1;

        private FpSpread _sprITR2SchdFSI;

        private SheetView _sprITR2SchdFSI_Sheet1;

        private FpSpread _sprITR2SchdTR;

        private SheetView _sprITR2SchdTR_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprMember;

        private FarPoint.Win.Spread.SheetView _sprMember_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOtherAudit;

        private FarPoint.Win.Spread.SheetView _sprOtherAudit_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOtherDetailB1;

        private FarPoint.Win.Spread.SheetView _sprOtherDetailB1_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPTI;

        private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprProjectOrInstDtls;

        private FarPoint.Win.Spread.SheetView _sprProjectOrInstDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSch115TDetail;

        private FarPoint.Win.Spread.SheetView _sprSch115TDetail_Sheet1;

        private FpSpread _sprSchAMTC15;

        private SheetView _sprSchAMTC15_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;

        private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;

        private FpSpread _sprSchBA;

        private SheetView _sprSchBA_Sheet1;

        private FpSpread _sprSchBP;

        private SheetView _sprSchBP_Sheet1;

        private FpSpread _sprSchDA;

        private SheetView _sprSchDA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchER;

        private FarPoint.Win.Spread.SheetView _sprSchER_Sheet1;

        private FpSpread _sprSchET;

        private SheetView _sprSchET_Sheet1;

        private FpSpread _sprSchIA;

        private SheetView _sprSchIA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprSchKPartB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchKPartC;

        private FarPoint.Win.Spread.SheetView _sprSchKPartC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchKPartD;

        private FarPoint.Win.Spread.SheetView _sprSchKPartD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchKPartE;

        private FarPoint.Win.Spread.SheetView _sprSchKPartE_Sheet1;

        private FpSpread _sprSchLA;

        private SheetView _sprSchLA_Sheet1;

        private FpSpread _sprSchLAuthorName;

        private SheetView _sprSchLAuthorName_Sheet1;

        private FpSpread _sprSchLContribution;

        private SheetView _sprSchLContribution_Sheet1;

        private FpSpread _sprSchLNamePY;

        private SheetView _sprSchLNamePY_Sheet1;

        private FpSpread _sprSchLRelativesName;

        private SheetView _sprSchLRelativesName_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprScheduleD;

        private FarPoint.Win.Spread.SheetView _sprScheduleD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        private FpSpread _sprTCS;

        private SheetView _sprTCS_Sheet1;

        private FpSpread _sprTDS16;

        private SheetView _sprTDS16_Sheet1;

        private FpSpread _sprTenantDetails;

        private SheetView _sprTenantDetails_Sheet1;

        private FpSpread _sprVDA;

        private SheetView _sprVDA_Sheet1;

        private FpSpread _sprValidation;

        private SheetView _sprValidation_Sheet1;

        private TextBox _txt7Total;

        private TextBox _txtA2TotAppliedPY;

        private TextBox _txtA2TotClosingBlc;

        private System.Windows.Forms.TextBox _txtA2TotInvestment_11_5;

        private TextBox _txtA2TotLoanBorrow;

        private TextBox _txtA2TotOpeningBlc;

        private TextBox _txtA2TotRepayment;

        private System.Windows.Forms.TextBox _txtAccretedIncomeSection115TD;

        private System.Windows.Forms.TextBox _txtAccumulate10;

        private System.Windows.Forms.TextBox _txtAccumulate11;

        private System.Windows.Forms.TextBox _txtAccumulate12;

        private System.Windows.Forms.TextBox _txtAccumulate13;

        private TextBox _txtAccumulate14;

        private TextBox _txtAccumulate15;

        private global::System.Windows.Forms.TextBox _txtAccumulate2;

        private System.Windows.Forms.TextBox _txtAccumulate4;

        private global::System.Windows.Forms.TextBox _txtAccumulate5;

        private global::System.Windows.Forms.TextBox _txtAccumulate6;

        private global::System.Windows.Forms.TextBox _txtAccumulate7;

        private global::System.Windows.Forms.TextBox _txtAccumulate8;

        private global::System.Windows.Forms.TextBox _txtAccumulate9;

        private System.Windows.Forms.TextBox _txtAddIncIntstPayb;

        private System.Windows.Forms.TextBox _txtAddIncPay115TDMarginalRate;

        private System.Windows.Forms.TextBox _txtAddress1;

        private System.Windows.Forms.TextBox _txtAddress2;

        private System.Windows.Forms.TextBox _txtAddress3;

        private System.Windows.Forms.TextBox _txtAddress4;

        private TextBox _txtAdvTaxPaid;

        private System.Windows.Forms.TextBox _txtAggregateBTI17;

        private TextBox _txtAggregateLiability;

        private global::System.Windows.Forms.TextBox _txtAmtAccumulated112;

        private global::System.Windows.Forms.TextBox _txtAmtAccumulatedAmtTotal;

        private global::System.Windows.Forms.TextBox _txtAmtApplied;

        private global::System.Windows.Forms.TextBox _txtAmtAppliedSpecifiedMode;

        private global::System.Windows.Forms.TextBox _txtAmtDeemedToBeApplied;

        private TextBox _txtAmtDsllwblUs111RWS40AIA;

        private global::System.Windows.Forms.TextBox _txtAmtExemption11C;

        private TextBox _txtAmtExemption11D2017;

        private System.Windows.Forms.TextBox _txtAmtTaxed;

        private global::System.Windows.Forms.TextBox _txtAnonymousAggregateInc;

        private System.Windows.Forms.TextBox _txtAnonymousDonations;

        private global::System.Windows.Forms.TextBox _txtApprovalNo;

        private System.Windows.Forms.TextBox _txtAssesseeName;

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtBusinessTrustIncome;

        private System.Windows.Forms.TextBox _txtCGC2;

        private System.Windows.Forms.TextBox _txtCGC3;

        private System.Windows.Forms.TextBox _txtCity;

        private global::System.Windows.Forms.TextBox _txtCorpusDonationUS80G;

        private global::System.Windows.Forms.TextBox _txtCorpusFundDonationOther80G2b;

        private global::System.Windows.Forms.TextBox _txtCorpusNotExemption;

        private global::System.Windows.Forms.TextBox _txtCorpusOtherThan80G;

        private System.Windows.Forms.TextBox _txtCurrentYearLoss;

        private System.Windows.Forms.TextBox _txtDTAA;

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        private System.Windows.Forms.TextBox _txtDepreciationSec57;

        private System.Windows.Forms.TextBox _txtDividend22e;

        private System.Windows.Forms.TextBox _txtDividendOthThan22e;

        private TextBox _txtDividendsIncome;

        private global::System.Windows.Forms.TextBox _txtDonationChargable;

        private TextBox _txtDonationOther;

        private global::System.Windows.Forms.TextBox _txtDonationRcvd;

        private TextBox _txtEduCess;

        private global::System.Windows.Forms.TextBox _txtEffectOnProfit;

        private global::System.Windows.Forms.TextBox _txtEffectOnProfitLoss;

        private System.Windows.Forms.TextBox _txtEmail1;

        private System.Windows.Forms.TextBox _txtEmail2;

        private System.Windows.Forms.TextBox _txtExmpIncomeUS1021;

        private TextBox _txtExmpnotallowIT;

        private System.Windows.Forms.TextBox _txtExmptIncomeUS1023C;

        private System.Windows.Forms.TextBox _txtExpensesSec57;

        private global::System.Windows.Forms.TextBox _txtFCorpusFundDonationOther80G2b;

        private System.Windows.Forms.TextBox _txtFMVAsstAcqPeriodFromDateCrtn;

        private System.Windows.Forms.TextBox _txtFMVAsstAcqrdRfrdSec101;

        private System.Windows.Forms.TextBox _txtFMVAsstTrnfsrdSec115TD2;

        private System.Windows.Forms.TextBox _txtFMVTotTrustInst;

        private System.Windows.Forms.TextBox _txtFMVTotal;

        private global::System.Windows.Forms.TextBox _txtFOtherThanCorpusFund;

        private System.Windows.Forms.TextBox _txtFatherName;

        private global::System.Windows.Forms.TextBox _txtForeignContriFund;

        private System.Windows.Forms.TextBox _txtFullName;

        private TextBox _txtGrantsReceivedFormGovt;

        private TextBox _txtGrantsReceivedFromCompanie;

        private TextBox _txtGrossTaxLiability;

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        private System.Windows.Forms.TextBox _txtHousePropIncome;

        private System.Windows.Forms.TextBox _txtIE4GrossAnnualReceipt;

        private System.Windows.Forms.TextBox _txtITRDetails;

        private System.Windows.Forms.TextBox _txtIncChagbleUS113;

        private TextBox _txtIncChargableSal;

        private System.Windows.Forms.TextBox _txtIncChargbleTotal;

        private System.Windows.Forms.TextBox _txtIncCharge115BBI;

        private System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        private System.Windows.Forms.TextBox _txtIncChrgbleUS13A;

        private TextBox _txtIncExp1BUS80G;

        private TextBox _txtIncExp3BUS80G;

        private TextBox _txtIncTaxAct;

        private global::System.Windows.Forms.TextBox _txtIncomeChargeable11B;

        private global::System.Windows.Forms.TextBox _txtIncomeChargeableUs12;

        private global::System.Windows.Forms.TextBox _txtIncomeExemptionUs11;

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        private global::System.Windows.Forms.TextBox _txtIncomeHeldUnderTrust;

        private System.Windows.Forms.TextBox _txtIntExp57;

        private System.Windows.Forms.TextBox _txtIntemediaryName;

        private TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtInterestPayable115TE;

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        private System.Windows.Forms.TextBox _txtLEIno;

        private System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;

        private System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;

        private System.Windows.Forms.TextBox _txtLessTotLiaTrustInst;

        private System.Windows.Forms.TextBox _txtLiabilityRespectofAsset4Above;

        private System.Windows.Forms.TextBox _txtLongTerm;

        private System.Windows.Forms.TextBox _txtMobileNo1;

        private System.Windows.Forms.TextBox _txtMobileNo2;

        private System.Windows.Forms.TextBox _txtNetAgriculturalIncome;

        private System.Windows.Forms.TextBox _txtNetPaybleRefble;

        private TextBox _txtNetTaxLiability;

        private System.Windows.Forms.TextBox _txtNetTaxPyblOn115TDInc;

        private System.Windows.Forms.TextBox _txtNetValAsst;

        private TextBox _txtNoOfBranches;

        private TextBox _txtNormalRateTax;

        private System.Windows.Forms.TextBox _txtOS68;

        private System.Windows.Forms.TextBox _txtOS69;

        private System.Windows.Forms.TextBox _txtOS69A;

        private System.Windows.Forms.TextBox _txtOS69B;

        private System.Windows.Forms.TextBox _txtOS69C;

        private System.Windows.Forms.TextBox _txtOS69D;

        private System.Windows.Forms.TextBox _txtOSDed58;

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        private System.Windows.Forms.TextBox _txtOSDed59;

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        private System.Windows.Forms.TextBox _txtOSIncDisallwnExmpUs10;

        private System.Windows.Forms.TextBox _txtOSOthers;

        private TextBox _txtOSPassInc;

        private TextBox _txtOSTaxRefund;

        private TextBox _txtOSTermDeposit;

        private System.Windows.Forms.TextBox _txtOSTot115BBE;

        private System.Windows.Forms.TextBox _txtOSTotSI;

        private System.Windows.Forms.TextBox _txtOS_SI_PassIncome;

        private System.Windows.Forms.TextBox _txtOSaggrtvaluewithoutcons562x;

        private TextBox _txtOSbnksaving;

        private TextBox _txtOSotherinterest;

        private System.Windows.Forms.TextBox _txtOrgAckNo;

        private TextBox _txtOthCurpusTotal;

        private TextBox _txtOtherDonation;

        private System.Windows.Forms.TextBox _txtOtherGrossIncome;

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        private System.Windows.Forms.TextBox _txtPAN;

        private System.Windows.Forms.TextBox _txtPIN;

        private TextBox _txtPartB1CGe;

        private global::System.Windows.Forms.TextBox _txtPartB2CGd;

        private global::System.Windows.Forms.TextBox _txtPartB2CGe;

        private System.Windows.Forms.TextBox _txtPartB31;

        private global::System.Windows.Forms.TextBox _txtPartB310;

        private global::System.Windows.Forms.TextBox _txtPartB311;

        private global::System.Windows.Forms.TextBox _txtPartB312;

        private global::System.Windows.Forms.TextBox _txtPartB313;

        private System.Windows.Forms.TextBox _txtPartB32;

        private System.Windows.Forms.TextBox _txtPartB33i;

        private System.Windows.Forms.TextBox _txtPartB33ii;

        private System.Windows.Forms.TextBox _txtPartB33iii;

        private System.Windows.Forms.TextBox _txtPartB33iv;

        private System.Windows.Forms.TextBox _txtPartB33v;

        private System.Windows.Forms.TextBox _txtPartB33vi;

        private global::System.Windows.Forms.TextBox _txtPartB37iiid;

        private System.Windows.Forms.TextBox _txtPassThroughIncome;

        private System.Windows.Forms.TextBox _txtPercntAnyTrade;

        private System.Windows.Forms.TextBox _txtPercntNatOfTrade;

        private System.Windows.Forms.TextBox _txtPhoneNo;

        private System.Windows.Forms.Label _txtPlace;

        private global::System.Windows.Forms.TextBox _txtPreYrAggrIncome;

        private System.Windows.Forms.TextBox _txtProfitGains;

        private System.Windows.Forms.TextBox _txtPurposeOfContribution;

        private TextBox _txtRebate;

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        private TextBox _txtRefund;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private global::System.Windows.Forms.TextBox _txtRentUnrealised;

        private TextBox _txtRentalIncome;

        private global::System.Windows.Forms.TextBox _txtRepaymentOfLoan;

        private TextBox _txtReprAddress;

        private TextBox _txtReprName;

        private TextBox _txtSATaxPaid;

        private System.Windows.Forms.TextBox _txtSTDCode;

        private TextBox _txtSchAIAgri;

        private TextBox _txtSchAICommission;

        private TextBox _txtSchAIDivident;

        private TextBox _txtSchAIIncidental;

        private TextBox _txtSchAIInterest;

        private TextBox _txtSchAIMainObject;

        private System.Windows.Forms.TextBox _txtSchAINetConsdrnTrnsfrCapAsst;

        private TextBox _txtSchAIOthers;

        private TextBox _txtSchAIRent;

        private TextBox _txtSchAITotal;

        private System.Windows.Forms.TextBox _txtSchKPartC;

        private System.Windows.Forms.TextBox _txtSchKPartC1;

        private System.Windows.Forms.TextBox _txtSchKPartC2;

        private System.Windows.Forms.TextBox _txtSchKPartD1;

        private System.Windows.Forms.TextBox _txtSchKPartD2;

        private System.Windows.Forms.TextBox _txtSchKPartE;

        private System.Windows.Forms.TextBox _txtSchKPartE1;

        private System.Windows.Forms.TextBox _txtSchKPartE2;

        private System.Windows.Forms.TextBox _txtSchKPartE3;

        private System.Windows.Forms.TextBox _txtSchPTIIncome;

        private System.Windows.Forms.TextBox _txtSchPTITDS;

        private TextBox _txtSellerTDS;

        private System.Windows.Forms.TextBox _txtShortTerm;

        private System.Windows.Forms.TextBox _txtSpecialRateIncome;

        private TextBox _txtSplRateTax;

        private TextBox _txtSurcharge;

        private TextBox _txtSurcharge25;

        private TextBox _txtTCSPaid;

        private TextBox _txtTDS16A;

        private TextBox _txtTDSPaid;

        private System.Windows.Forms.TextBox _txtTILTCGDTAA;

        private System.Windows.Forms.TextBox _txtTISTCG15Per;

        private System.Windows.Forms.TextBox _txtTISTCG30Per;

        private System.Windows.Forms.TextBox _txtTISTCGApp;

        private System.Windows.Forms.TextBox _txtTISTCGDTAA;

        private System.Windows.Forms.TextBox _txtTaxIncChargUs115BBI;

        private System.Windows.Forms.TextBox _txtTaxIntstPaid;

        private TextBox _txtTaxOnAnonymousDonations;

        private TextBox _txtTaxOnMaxMarginalRate;

        private TextBox _txtTaxPayable;

        private System.Windows.Forms.TextBox _txtTaxPayableOnTotalIncome;

        private TextBox _txtTaxReliefAY;

        private global::System.Windows.Forms.TextBox _txtTaxesPaidToLA;

        private TextBox _txtTot562x;

        private TextBox _txtTotAmtDepositedBack;

        private System.Windows.Forms.TextBox _txtTotAmtDepositedBack2;

        private TextBox _txtTotAppliedPY;

        private TextBox _txtTotClosingBlc;

        private System.Windows.Forms.TextBox _txtTotDA;

        private System.Windows.Forms.TextBox _txtTotIA;

        private TextBox _txtTotIncDTAAppl;

        private TextBox _txtTotIncDTANotAppl;

        private TextBox _txtTotInvestment_11_5;

        private TextBox _txtTotOpeningBlc;

        private TextBox _txtTotReceivedCorpus;

        private TextBox _txtTotSurcharge;

        private TextBox _txtTotTaxOnFSI;

        private global::System.Windows.Forms.TextBox _txtTotal30Perct;

        private TextBox _txtTotalAddition;

        private global::System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;

        private global::System.Windows.Forms.TextBox _txtTotalBPlusC;

        private global::System.Windows.Forms.TextBox _txtTotalBalance;

        private System.Windows.Forms.TextBox _txtTotalCG;

        private System.Windows.Forms.TextBox _txtTotalCapGain;

        private global::System.Windows.Forms.TextBox _txtTotalContriFund;

        private TextBox _txtTotalDed;

        private System.Windows.Forms.TextBox _txtTotalDeductClaim;

        private System.Windows.Forms.TextBox _txtTotalDeduction54D;

        private System.Windows.Forms.TextBox _txtTotalDeduction54EC;

        private System.Windows.Forms.TextBox _txtTotalDeduction54G;

        private System.Windows.Forms.TextBox _txtTotalDeduction54GA;

        private global::System.Windows.Forms.TextBox _txtTotalHPIncome;

        private global::System.Windows.Forms.TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterest;

        private global::System.Windows.Forms.TextBox _txtTotalInterestPayable;

        private System.Windows.Forms.TextBox _txtTotalLTCG;

        private System.Windows.Forms.TextBox _txtTotalLTCGDTAA;

        private TextBox _txtTotalRelief;

        private TextBox _txtTotalSATax;

        private System.Windows.Forms.TextBox _txtTotalSec57;

        private TextBox _txtTotalTCS;

        private TextBox _txtTotalTDS16;

        private TextBox _txtTotalTaxRefund;

        private TextBox _txtTotalTaxesPaid;

        private TextBox _txtTotalVDABP;

        private TextBox _txtTotalVDACG;

        private TextBox _txtTxReliefUS90A;

        private System.Windows.Forms.TextBox _txtUsrIntExp57;

        private System.Windows.Forms.TextBox _txtVerfPAN;

        private System.Windows.Forms.TextBox _txtVerfPlace;

        private global::System.Windows.Forms.TextBox _txtVolContribution;

        private global::System.Windows.Forms.TextBox _txtVoluntaryContriFund;

        private global::System.Windows.Forms.TextBox _txtVoluntryCorpus;

        private System.Windows.Forms.TextBox _txtWinningFromLotteries;

        private TextBox _txtWinningOnline115BBJ;

        private System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtbussTrustPY56;

        private System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

        private TextBox _txtpartB1CGd;

        private TextBox _txtschA_A1AaDifference;

        /// <summary>
        /// Form-level flags. Fields of type bool start false, and three of them are also set to
        /// false explicitly.
        /// </summary>
        private bool blnLoadFormITR;
		private bool blnMMR;
		bool blnNonAck = false;

        private bool blnPartBTIB2;
		/// <summary>
		/// Set to true by both save handlers and to false by JSON generation.
		/// </summary>
		private bool blnSaveReturn;

        /// <summary>
        /// Fills the accumulated-amount box from the trust income. The deduction total in
        /// txtAmtDeemedToBeApplied_TextChanged reads that box.
        /// </summary>
        private void chkAuto6_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAuto6.Checked)
            {
                // Sets aside 15% of the income held under trust, rounded to a whole amount.
                // Math.Round rounds halves to even, so 1003 gives 150.45, which becomes 150, and
                // 1010 gives 151.5, which becomes 152. Unchecking resets the figure to 0 rather
                // than restoring a typed value.
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(Math.Round(Conversion.Val(txtIncomeHeldUnderTrust.Text) * 0.15d));
            }
            else
            {
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(0);
            }
        }
		/// <summary>
		/// Each DataTable is created empty with the form. dtAssesseeInfo must hold at least one row
		/// before JSON generation, which reads Rows[0] for the file name.
		/// </summary>
		DataTable dtAI_OthInc = new DataTable();
		DataTable dtAssesseeInfo = new DataTable();
        DataTable dtBP_Exempt = new DataTable();
        DataTable dtBP_Expendebited = new DataTable();
        DataTable dtBP_IncCredited = new DataTable();
		DataTable dtBS_OthRes = new DataTable();
		DataTable dtEC_CapitalExp = new DataTable();
		DataTable dtEC_OthInc = new DataTable();
		DataTable dtER_Expenses = new DataTable();
		DataTable dtER_OthInc = new DataTable();
		DataTable dtLTCG_10dDed = new DataTable();
		DataTable dtLTCG_2dDed = new DataTable();
		DataTable dtSTCG_2a = new DataTable();
        DataTable dtSTCG_6FDed = new DataTable();
        DataTable dtSTCG_DeemedCG = new DataTable();
		DataTable dtSTCG_Land = new DataTable();
		
		DataTable dtSTCG_LandDed = new DataTable();
		DataTable dtTaxDetails = new DataTable();
		/// <summary>
		/// Short counter field, kept at form level so its value persists between calls.
		/// </summary>
		short intM = 0;
        /// <summary>
        /// Int field that starts at 0.
        /// </summary>
        private int j;
        /// <summary>
        /// Combo cell type for picking a business code; several columns are shown in the drop-down.
        /// </summary>
        FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType mcbBusinessCode = new FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType();

        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            // The combo supplies text in the form "code - description". The part before the first
            // hyphen stays in column 2 and the part after it moves to column 3. Text after a
            // second hyphen is dropped. If there is no hyphen, the cell is left as chosen.
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            // Focus returns to column 2 whether or not a split happened.
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }
		/// <summary>
		/// Auto-properties that hold the sheets of grids. They are null until something sets them.
		/// </summary>
		internal virtual SheetView sprDtlsEquityShareEndPrvYr_Sheet1 { get; set; }
		internal virtual SheetView sprDtlsSHEndPreviousYearUC_Sheet1 { get; set; }

        /// <summary>
        /// Adds one row each time the user advances forward in the FA-B grid. A backward move does
        /// nothing. sheetView and sheet are the same object, so 5 rows become 6.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAB_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Splits a "code - description" pick in column 0 into column 0 and column 1, then moves
        /// focus to column 2. Example: "A1 - Alpha" gives "A1" and "Alpha".
        /// </summary>
        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }


		/// <summary>
		/// Applies the same split on the active row for every key press, so a pick made from the
		/// keyboard is also separated. Text that has already been split has no "-" and is left
		/// unchanged.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Repeats the KeyDown split once the key is released, using the same test and columns.
		/// </summary>
		private void sprITR2SchFAB_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Same forward-only row growth for the FA-C grid. The checked addition throws rather than
        /// wrapping.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAC_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Splits the column 0 pick of FA-C into code and description and then moves to column 2.
        /// </summary>
        private void sprITR2SchFAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// Keyboard version of the FA-C split, acting on the active row.
		/// </summary>
		private void sprITR2SchFAC_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Release-time repeat of the FA-C keyboard split.
		/// </summary>
		private void sprITR2SchFAC_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Forward-only row growth for the FA-D grid.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAD_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Splits the combo pick "code - description" into column 0 (code) and column 1
		/// (description). It then moves focus to column 2 so that entry continues on the same row.
		/// </summary>
		private void sprITR2SchFAD_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				// Only the text before the first "-" is kept as the code and only the text between
				// the first and second "-" becomes the description. A description that itself
				// contains "-" is cut short at that point.
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				// A cell holding only "X-" or "-" gives an empty description, since Split still
				// returns two parts.
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Keyboard version of the FA-D split. It uses the active row because key events carry no
		/// row.
		/// </summary>
		private void sprITR2SchFAD_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Release-time repeat of the FA-D split.
		/// </summary>
		private void sprITR2SchFAD_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Forward-only row growth for the FA-E grid.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAE_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Splits the column 10 pick of FA-E. Unlike the FA-B, FA-C, FA-D and FA-F handlers, it
		/// does not move focus afterwards.
		/// </summary>
		private void sprITR2SchFAE_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
			{
				// Reads the active row rather than e.Row for the text to split, but writes the
				// parts into e.Row. Columns 10 and 11 hold the code and description in this grid,
				// not 0 and 1.
				str = this.sprITR2SchFAE_Sheet1.Cells[this.sprITR2SchFAE_Sheet1.ActiveRowIndex, 10].Text;
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Forward-only row growth for the FA-F grid.
        /// </summary>
        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAF_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Splits the column 0 pick of FA-F into columns 0 and 1 and moves focus to column 2.
		/// </summary>
		private void sprITR2SchFAF_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Keyboard version of the FA-F split on the active row.
		/// </summary>
		private void sprITR2SchFAF_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Release-time repeat of the FA-F split.
		/// </summary>
		private void sprITR2SchFAF_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// Forward-only row growth for the FA-G grid.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAG_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Splits the column 0 pick of FA-G into columns 0 and 1. Focus is not moved afterwards.
		/// </summary>
		private void sprITR2SchFAG_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Keyboard version of the FA-G split on the active row.
		/// </summary>
		private void sprITR2SchFAG_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Release-time repeat of the FA-G split.
		/// </summary>
		private void sprITR2SchFAG_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            // Unlike the TR handlers, this split runs only while column 0 is the active column.
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            // The single & evaluates both sides, so the active cell's text is read even when the
            // active column is not 0. The split itself still runs only when both conditions hold.
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// Same column-0-only split, run again when the key is released.
        /// </summary>
        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }
        /// <summary>
        /// Auto-property for the special-rate income grid. It is null until set, and the Change
        /// handler below reads its sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 { get; set; }

		private void sprIncChargebleIT3_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// All three totals are cleared first so that each recalculation starts again from zero
			// rather than adding to the previous result. This matters because the handler is also
			// called with null arguments after a row is deleted.
			this.txtSchdSITotal.Text = "";
			this.txtSITAXTotal.Text = "";
			this.txtSplRateTax.Text = "";
			// The loop variable is reset by the for statement, so this initial value is never
			// read.
			int lResult = 0;
			// NonEmptyRowCount is taken to end at the last filled row. If an empty row sits above
			// a filled one, the rows after the count are left out of the totals.
			int lCount = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (lResult = 0; lResult <= lCount; lResult++)
			{
				// Column 2 is added as a raw cell Value through late-bound AddObject. Column 3 is
				// added as parsed text through Val.
				this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[lResult, 2].Value));
				// Example: column 3 texts "100" and "250" give 350 here, and the line after the
				// loop copies 350 into txtSplRateTax.
				this.txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text) + Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[lResult, 3].Text));
			}
			// This copies the tax total after Val has parsed it. Text that Val cannot read becomes
			// 0.
			this.txtSplRateTax.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text));
		}
        /// <summary>
        /// Sheet of the special-rate income grid that the Change handler sums.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }
		internal virtual SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1 { get; set; }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string text = "";
            // Same split as the deduction grid. The code stays in column 2 and the description
            // goes to column 3.
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }

            sprSTCG4_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Marks the DA grid as the active spread in the shared module when it is clicked.
        /// </summary>
        private void sprSchDA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchDA;
        }

        /// <summary>
        /// Marks the IA grid as the active spread when it is clicked.
        /// </summary>
        private void sprSchIA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIA;
        }


		/// <summary>
		/// Adds a blank row each time the user advances past a cell. The grid therefore grows one
		/// row per advance, even when the current row is not the last one.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// The += here runs unchecked, unlike the other grids' checked additions.
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// Forward-only row growth for the FA-A grid.
        /// </summary>
        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprSchITR2FAA_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Splits the picked entry the same way, then always moves focus to column 2, even when
        /// nothing was split.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            // SetActiveCell runs outside the "-" check, so closing the list without a valid pick
            // still moves focus to column 2.
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// The key handlers repeat the CloseUp split for picks made from the keyboard. They act on
		/// the active row because key events carry no row. Once the text is split, the code no
		/// longer contains "-", so repeated key events leave it as it is.
		/// </summary>
		private void sprSchITR2FAA_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string Str = "";
			if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				Str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[1]);
			}

		}

		private void sprSchITR2FAA_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string Str = "";
			if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				Str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[1]);
			}

		}

        /// <summary>
        /// Sheet property of the IE-3 grid. It is null until set.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE3_Sheet1 { get; set; }

        private void sprSchduleIE4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIE4GrossAnnualReceipt.Text = Conversions.ToString(0);
            // Sums column 8 of rows 0 to NonEmptyRowCount-1. On an empty sheet the count is 0, the
            // upper bound is -1 and the total stays 0. The loop reuses the class field i, so any
            // other code using that field during this loop sees it change.
            int num = checked(sprSchduleIE4_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= num)
            {
                // The running total is read back from the text box each pass, so the box must hold
                // a plain number. It starts at 0 for that reason. Example: rows with 100 and 250
                // in column 8 give 350.
                txtIE4GrossAnnualReceipt.Text = Conversions.ToString(Conversion.Val(txtIE4GrossAnnualReceipt.Text) + Conversion.Val(sprSchduleIE4_Sheet1.Cells[i, 8].Text));
                i = checked(i + 1);
            }
        }
        /// <summary>
        /// Sheet of the IE-4 grid that sprSchduleIE4_Change sums.
        /// </summary>
        internal virtual SheetView sprSchduleIE4_Sheet1 { get; set; }

        private void sprSchjA2_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds one row only when the user advances forward past the last cell, so the grid
            // grows as entries are made. The addition is checked and throws on overflow rather
            // than wrapping.
            if (e.AdvanceNext)
            {
                // obj and obj2 are the same sheet, so this is RowCount + 1 on the JA grid.
                SheetView obj = sprSchjA2_Sheet1;
                SheetView obj2 = obj;
                obj.RowCount = checked(obj2.RowCount + 1);
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted { get; set; }

        private void sprVDA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Runs the change handler with null arguments so that a combo selection recalculates
            // like an edit. sprVDA_Change must tolerate nulls.
            sprVDA_Change(null, null);
        }

        private void sprVDA_MouseDown(object sender, MouseEventArgs e)
        {
            // Records which grid was last clicked in the shared module so that module-level
            // commands act on it.
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprschJB_Advance(object sender, AdvanceEventArgs e)
        {
            // Same forward-only row growth as the Schedule JA grid.
            if (e.AdvanceNext)
            {
                SheetView obj = sprschJB_Sheet1;
                SheetView obj2 = obj;
                obj.RowCount = checked(obj2.RowCount + 1);
            }
        }
        /// <summary>
        /// Form-level strings for the acknowledgement date and the e-return files by type. They
        /// start null until assigned.
        /// </summary>
        private string strAckDate;
        private string streReturnFile;
        private string streReturnFileDefective;
        private string streReturnFileIntimation;
        private string streReturnFileRevised;
        private string strefilingPwd;

        /// <summary>
        /// Auto-property text boxes. Each is null until set and has no handler attached through its
        /// setter.
        /// </summary>
        internal virtual TextBox txtAccmltnOfInc { get; set; }

        private void txtAccumulate15_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the accumulated amount into row 0 of the 115BBI grid. Row 1 takes the amount
            // not applied.
            spr115BBI_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text));
        }

        /// <summary>
        /// Example: applied 1000, loan repayment 200, accumulated 150 and the rest blank give 1350.
        /// </summary>
        private void txtAmtDeemedToBeApplied_TextChanged(object sender, EventArgs e)
        {
            // The total deduction includes the 15% accumulation that chkAuto6 writes.
            txtTotalDed.Text = Conversions.ToString(Conversion.Val(txtAmtApplied.Text) + Conversion.Val(txtRepaymentOfLoan.Text) + Conversion.Val(txtAmtAppliedSpecifiedMode.Text) + Conversion.Val(txtAmtDeemedToBeApplied.Text) + Conversion.Val(txtAmtAccumulatedAmtTotal.Text) + Conversion.Val(txtAmtAccumulated112.Text));
        }

        /// <summary>
        /// Auto-property text box with no handler attached.
        /// </summary>
        internal virtual TextBox txtAppIncTwrdsObjInstn { get; set; }

        internal virtual TextBox txtArrearRent25B { get; set; }

        private void txtBusinessTrustIncome_TextChanged(object sender, EventArgs e)
        {
            // The surplus of income over deductions is floored at 0 before the additions are added
            // in. A deduction larger than income therefore cannot offset the additions. Example:
            // 100 income, 300 deductions and 50 additions give 50, not -150.
            double num = Conversion.Val(txtCorpusNotExemption.Text) - Conversion.Val(txtTotalDed.Text);

            if (num < 0d)
            {
                num = 0d;
            }

            txt7Total.Text = Conversions.ToString(num + Conversion.Val(txtTotalAddition.Text) + Conversion.Val(txtBusinessTrustIncome.Text));

            // The grand total is floored again, so a negative business income cannot push it below
            // 0.
            if (Conversion.Val(txt7Total.Text) < 0d)
            {
                txt7Total.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Voluntary corpus is the 80G corpus plus the non-80G corpus. Example: 500 and 300 give
        /// 800.
        /// </summary>
        private void txtCorpusDonationUS80G_TextChanged_1(object sender, EventArgs e)
        {
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        /// <summary>
        /// Foreign corpus donation total is the two 80G(2)(b) parts added together. A blank part
        /// counts as 0.
        /// </summary>
        private void txtFCorpusFundDonationOther80G2b_TextChanged(object sender, EventArgs e)
        {
            txtFCorpusFundDonation.Text = Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text) + Conversion.Val(txtFCorpusFundDonationUS80G2b.Text));
        }

        /// <summary>
        /// Auto-property text boxes with no handler attached.
        /// </summary>
        internal virtual TextBox txtGrossIncome { get; set; }

        internal virtual TextBox txtHPIncome { get; set; }

        internal virtual TextBox txtIE2AccmltnOfInc { get; set; }

        internal virtual TextBox txtIE2AppIncTwrdsObjInstn { get; set; }
        /// <summary>
        /// Text boxes for the IE-2 income heads. Plain auto-properties with no wiring.
        /// </summary>
        internal virtual TextBox txtIE2IncomeFromBP { get; set; }
        internal virtual TextBox txtIE2IncomeFromCG { get; set; }
        internal virtual TextBox txtIE2IncomeFromHP { get; set; }
        internal virtual TextBox txtIE2IncomeFromOS { get; set; }

        internal virtual TextBox txtIE2TotRcptVoluntaryContr { get; set; }

        internal virtual TextBox txtIncomFromOtherSources { get; set; }

        private void txtIncomeChargeable11B_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val reads only the leading number, so a blank box counts as 0 and "1,000"
            // counts as 1. The same rule applies to every total on this form. The 11B figure is
            // also copied to the 115BBI box.
            txtTotalAddition.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text) + Conversion.Val(txtIncomeExemptionUs11.Text) + Conversion.Val(txtIncomeChargeableUs12.Text) + Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text) + Conversion.Val(txtAmtExemption11D2017.Text) + Conversion.Val(txtIncExp3BUS80G.Text) + Conversion.Val(txtIncExp1BUS80G.Text) + Conversion.Val(txtExmpnotallowIT.Text));
            txtIncCharge115BBI.Text = Conversions.ToString(Conversion.Val(txtIncomeChargeable11B.Text));
        }

        private void txtPartB312_TextChanged(object sender, EventArgs e)
        {
            // Item 13 is item 9 less items 10, 11 and 12, and is not floored. Example: 39=1000,
            // 310=200, 311=300 and 312=600 give -100.
            txtPartB313.Text = Conversions.ToString(Conversion.Val(txtPartB39.Text) - Conversion.Val(txtPartB310.Text) - Conversion.Val(txtPartB311.Text) - Conversion.Val(txtPartB312.Text));
        }

        /// <summary>
        /// Item 3(x) is the sum of items 3(i) to 3(ix), not floored. Example: 100, 200 and seven
        /// blanks give 300.
        /// </summary>
        private void txtPartB33ix_TextChanged(object sender, EventArgs e)
        {
            txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(txtPartB33i.Text) + Conversion.Val(txtPartB33ii.Text) + Conversion.Val(txtPartB33iii.Text) + Conversion.Val(txtPartB33iv.Text) + Conversion.Val(txtPartB33v.Text) + Conversion.Val(txtPartB33vi.Text) + Conversion.Val(txtPartB33vii.Text) + Conversion.Val(txtPartB33viii.Text) + Conversion.Val(txtPartB33ix.Text));
        }

        /// <summary>
        /// Item 4(vi) adds items 4(i) to 4(v) and the txtIncTaxAct amount. A negative entry lowers
        /// the total.
        /// </summary>
        private void txtPartB34v_TextChanged(object sender, EventArgs e)
        {
            txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(txtPartB34i.Text) + Conversion.Val(txtPartB34ii.Text) + Conversion.Val(txtPartB34iii.Text) + Conversion.Val(txtPartB34iv.Text) + Conversion.Val(txtPartB34v.Text) + Conversion.Val(txtIncTaxAct.Text));
        }

        private void txtPartB35_TextChanged(object sender, EventArgs e)
        {
            // Part B items 1 to 3 count only when their net is positive. Otherwise only items
            // 4(vi) and 5 make up the total. Example: 31=100, 32=300 and 33x=50 give -150, which
            // is dropped.
            double num = Conversion.Val(txtPartB31.Text) - Conversion.Val(txtPartB32.Text) + Conversion.Val(txttotalPartB33x.Text);

            if (num > 0d)
            {
                txtSumPartB36.Text = Conversions.ToString(num + Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
            else
            {
                txtSumPartB36.Text = Conversions.ToString(Conversion.Val(txttotalPartB34vi.Text) + Conversion.Val(txtPartB35.Text));
            }
        }

        private void txtPartB37iiib_TextChanged(object sender, EventArgs e)
        {
            // Both inputs were already floored, so this floor only matters if they were typed in
            // directly.
            txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(txtPartB37iiia.Text) + Conversion.Val(txtPartB37iiib.Text));
            if (Conversion.Val(txtPartB37iiic.Text) < 0d)
            {
                txtPartB37iiic.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Item 7(v) adds items 7(i), 7(ii), 7(iii)(e) and 7(iv) with no floor. It reads 7(iii)(e),
        /// not the 7(iii)(c) sum built above.
        /// </summary>
        private void txtPartB37iv_TextChanged(object sender, EventArgs e)
        {
            txtPartB37v.Text = Conversions.ToString(Conversion.Val(txtPartB37i.Text) + Conversion.Val(txtPartB37ii.Text) + Conversion.Val(txtPartB37iiie.Text) + Conversion.Val(txtPartB37iv.Text));
        }

        private void txtPartB38_TextChanged(object sender, EventArgs e)
        {
            // Item 9 is item 6 plus item 7(v) minus item 8, with no floor, so it can go negative.
            txtPartB39.Text = Conversions.ToString(Conversion.Val(txtSumPartB36.Text) + Conversion.Val(txtPartB37v.Text) - Conversion.Val(txtPartB38.Text));
        }
        /// <summary>
        /// Totals written by sprIncChargebleIT3_Change.
        /// </summary>
        internal virtual TextBox txtSITAXTotal { get; set; }
        internal virtual TextBox txtSchdSITotal { get; set; }

        private void txtT3LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            // Example: 10% 100, 20% -300, DTAA blank and 12.5% 50 sum to -150, which the next
            // check turns into 0.
            txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(txtT3LTCG10Per.Text) + Conversion.Val(txtT3LTCG20Per.Text) + Conversion.Val(txtT3LTCGDTAA.Text) + Conversion.Val(txtT3LTCG125Per.Text));
            // Long-term gains, including the 12.5% field, are summed and floored at 0 the same
            // way.
            if (Conversion.Val(txtPartB37iiib.Text) < 0d)
            {
                txtPartB37iiib.Text = Conversions.ToString(0);
            }
        }

        private void txtT3STCG30Per_TextChanged(object sender, EventArgs e)
        {
            // Example: 111A 200, 15% -500 and the rest blank sum to -300, which is then shown as
            // 0.
            txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(txtT3STCGApp.Text) + Conversion.Val(txtT3STCG15Per.Text) + Conversion.Val(txtT3STCG30Per.Text) + Conversion.Val(txtT3STCGDTAA.Text) + Conversion.Val(txtT3STCG20Per.Text));
            // Short-term gains at each rate are summed and a net loss is shown as 0.
            if (Conversion.Val(txtPartB37iiia.Text) < 0d)
            {
                txtPartB37iiia.Text = Conversions.ToString(0);
            }
        }

        private void txtTotAmountNotAppliedCurrAY_TextChanged(object sender, EventArgs e)
        {
            // Val turns text such as "12abc" into 12 before it reaches the grid, and a blank box
            // writes 0.
            spr115BBI_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(txtTotAmountNotAppliedCurrAY.Text));
        }

        internal virtual TextBox txtTotRcptVoluntaryContr { get; set; }


        /// <summary>
        /// The setter moves txtITRUAddiTaxLia_TextChanged from the old box to the new one. Changing
        /// the additional tax therefore recomputes net payable. Synchronized locks the form
        /// instance while the setter runs.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAddiTaxLia_TextChanged);
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= eventHandler;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// The setter wires txtITRUAmtPayable_TextChanged, so editing the amount payable rebuilds
        /// both aggregate liabilities.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged -= eventHandler;
                }

                _txtITRUAmtPayable = value;
                if (_txtITRUAmtPayable != null)
                {
                    _txtITRUAmtPayable.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// No handler is wired here, so a change to net payable does not recompute tax due by
        /// itself. The liability handler calls the tax-due step directly instead.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

		/// <summary>
		/// The setter wires txtITRUTax140B_TextChanged, so entering a 140B payment recomputes tax
		/// due.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtITRUTax140B
		{
			get
			{
				return _txtITRUTax140B;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUTax140B_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRUTax140B = _txtITRUTax140B;
				if (withEventsField__txtITRUTax140B != null)
				{
					withEventsField__txtITRUTax140B.TextChanged -= value_TextChanged;
				}

				_txtITRUTax140B = value;
				withEventsField__txtITRUTax140B = _txtITRUTax140B;
				if (withEventsField__txtITRUTax140B != null)
				{
					withEventsField__txtITRUTax140B.TextChanged += value_TextChanged;
				}
			}
		}

        /// <summary>
        /// No handler is wired here. The acknowledgement reads this box to decide what goes into
        /// Ack1i.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

        /// <summary>
        /// Setting this property unhooks the handler from the previous text box before hooking it
        /// to the new one, so a handler is never attached twice or left on a discarded control.
        /// </summary>
        internal virtual TextBox txtT3LTCG125Per
        {
            get
            {
                return _txtT3LTCG125Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This field reuses the handler named for the DTAA field, so any edit here runs
                // the same recalculation as that field.
                EventHandler value2 = txtT3LTCGDTAA_TextChanged;
                // The old box is kept in a local so that the handler can be removed from it before
                // the field points at the new one.
                var textBox = _txtT3LTCG125Per;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtT3LTCG125Per = value;
                textBox = _txtT3LTCG125Per;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The setter follows the same unhook and rehook order as the other event-bearing
        /// properties.
        /// </summary>
        internal virtual TextBox txtT3STCG20Per
        {
            get
            {
                return _txtT3STCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This text box is wired to the handler named for the 30 percent field, so the two
                // share one recalculation path.
                EventHandler value2 = txtT3STCG30Per_TextChanged;
                // The old box is held in a local for unhooking before the field is replaced.
                var textBox = _txtT3STCG20Per;
                if (textBox is not null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtT3STCG20Per = value;
                textBox = _txtT3STCG20Per;
                if (textBox is not null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Backing fields read and written only through the properties above, which attach the
        /// handlers.
        /// </summary>
        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAmtPayable;

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        private global::System.Windows.Forms.TextBox _txtITRUTax140B;

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        private TextBox _txtT3LTCG125Per;

        private TextBox _txtT3STCG20Per;

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is both aggregate fields plus the additional tax. The 234F amount is not
            // taken off here, though it is taken off the base in the additional-tax step.
            txtITRUNetAmtPayable.Text = Convert.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Rebuilds the aggregate liabilities. The base is amount payable plus refund minus (last
        /// valid payable + regular self-assessment + refundable). Example: 10000 + 2000 - (4000 +
        /// 1000 + 500) = 6500. A positive refund claimed puts the base in the not-issued box and
        /// zeroes the issued one. A positive refund issued then uses that refund and zeroes the
        /// not-issued box, so it wins when both are positive. Each write fires
        /// txtAggTaxLiaRefundNotIssue_TextChanged through the setters.
        /// </summary>
        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtITRURefundIssue.Text) > 0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable minus the 140B payments, floored at zero on the next lines.
            // Example: 6000 - 9000 gives 0, not -3000.
            txtITRUTaxDue.Text = Convert.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));

            if (Conversion.Val(txtITRUTaxDue.Text) < 0)
            {
                txtITRUTaxDue.Text = Convert.ToString(0);
            }
        }


        /// <summary>
        /// Both aggregate boxes are wired to txtAggTaxLiaRefundNotIssue_TextChanged, whatever the
        /// handler's name. A change to either box recomputes the additional tax.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtAggTaxLiaRefundNotIssue_TextChanged);
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= eventHandler;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += eventHandler;
                }
            }
        }

		/// <summary>
		/// Wired to the same liability handler as the refund-issued aggregate.
		/// </summary>
		internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundNotIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRUAggTaxLiaRefundNotIssue;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAggTaxLiaRefundNotIssue = value;
				textBox = this._txtITRUAggTaxLiaRefundNotIssue;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

        /// <summary>
        /// The last valid return's payable is one of the five inputs that rerun
        /// txtITRUAmtPayable_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= eventHandler;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                if (_txtITRUAmtPayableonLastValidRet != null)
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Refundable amount, wired to the same aggregate recalculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtITRUAmtPayable_TextChanged);
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged -= eventHandler;
                }

                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged += eventHandler;
                }
            }
        }

		/// <summary>
		/// Refund claimed, wired to the aggregate recalculation. A positive value selects the
		/// not-issued branch.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtITRURefundClaimed
		{
			get
			{
				return _txtITRURefundClaimed;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURefundClaimed = _txtITRURefundClaimed;
				if (withEventsField__txtITRURefundClaimed != null)
				{
					withEventsField__txtITRURefundClaimed.TextChanged -= value_TextChanged;
				}

				_txtITRURefundClaimed = value;
				withEventsField__txtITRURefundClaimed = _txtITRURefundClaimed;
				if (withEventsField__txtITRURefundClaimed != null)
				{
					withEventsField__txtITRURefundClaimed.TextChanged += value_TextChanged;
				}
			}
		}

		/// <summary>
		/// Refund issued, wired to the aggregate recalculation. A positive value selects the issued
		/// branch and zeroes the other.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtITRURefundIssue
		{
			get
			{
				return _txtITRURefundIssue;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURefundIssue = _txtITRURefundIssue;
				if (withEventsField__txtITRURefundIssue != null)
				{
					withEventsField__txtITRURefundIssue.TextChanged -= value_TextChanged;
				}

				_txtITRURefundIssue = value;
				withEventsField__txtITRURefundIssue = _txtITRURefundIssue;
				if (withEventsField__txtITRURefundIssue != null)
				{
					withEventsField__txtITRURefundIssue.TextChanged += value_TextChanged;
				}
			}
		}

		/// <summary>
		/// Regular self-assessment tax, wired to the aggregate recalculation, where it is
		/// subtracted from the base.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtITRURegularSA
		{
			get
			{
				return _txtITRURegularSA;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value_TextChanged = txtITRUAmtPayable_TextChanged;
				global::System.Windows.Forms.TextBox withEventsField__txtITRURegularSA = _txtITRURegularSA;
				if (withEventsField__txtITRURegularSA != null)
				{
					withEventsField__txtITRURegularSA.TextChanged -= value_TextChanged;
				}

				_txtITRURegularSA = value;
				withEventsField__txtITRURegularSA = _txtITRURegularSA;
				if (withEventsField__txtITRURegularSA != null)
				{
					withEventsField__txtITRURegularSA.TextChanged += value_TextChanged;
				}
			}
		}

        /// <summary>
        /// Backing fields for the updated-return inputs. Each is accessed through a property setter
        /// that moves its handler.
        /// </summary>
        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox _txtITRUAmtPayableonLastValidRet;

        private System.Windows.Forms.TextBox _txtITRUAmtRefundable;

        private global::System.Windows.Forms.TextBox _txtITRURefundClaimed;

        private global::System.Windows.Forms.TextBox _txtITRURefundIssue;

        private global::System.Windows.Forms.TextBox _txtITRURegularSA;



        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are reset first so a zero or negative base leaves no stale figures
            // behind.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // Both aggregates feed the base, and at most one is non-zero after
            // txtITRUAmtPayable_TextChanged, so adding them does not double count. The 234F amount
            // is taken off before the rate is applied.
            double num = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (num > 0.0)
            {
                // The combo index selects the additional-tax rate: 0 gives 25%, 1 gives 50%, 2
                // gives 60%, 3 gives 70%, and any other index, including -1 for no selection,
                // gives zero. Example: base 7500 at index 1 is 3750; base 7501 at index 0 is
                // 1875.25, rounded to 1875.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.25, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.5, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.6, 0, MidpointRounding.AwayFromZero));
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(num * 0.7, 0, MidpointRounding.AwayFromZero));
                else
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            else
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            // The dependent handlers are called directly with null sender and args so that net
            // payable and tax due are refreshed in order. Net payable must be recomputed before
            // tax due reads it.
            txtITRUAddiTaxLia_TextChanged(null, null);
            // Tax due reads net payable, so this call must come after the net payable call above.
            // The two direct calls run even when the setter-wired events have already fired.
            txtITRUTax140B_TextChanged(null, null);
        }



        /// <summary>
        /// The setter moves cboITRUTaxReturn_SelectedIndexChanged to the new combo, so choosing
        /// another index recomputes the additional-tax rate.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler selectedIndexChangedHandler = cboITRUTaxReturn_SelectedIndexChanged;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

		/// <summary>
		/// The 234F amount is wired to the liability handler, so changing it changes the base that
		/// the rate is applied to.
		/// </summary>
		internal virtual TextBox txtITRU234F
		{
			get
			{
				return this._txtITRU234F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRU234F;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRU234F = value;
				textBox = this._txtITRU234F;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

        /// <summary>
        /// Backing fields for the rate combo and the 234F box. They are accessed through their
        /// properties.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtITRU234F;



        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the return type reruns the liability calculation through its TextChanged
            // handler, which is called with null arguments.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }


        /// <summary>
        /// Builds the verification preview after checking the PAN. There is no try/catch, so an
        /// exception from WordITRV_Preview leaves the wait cursor showing. Its return value is not
        /// read.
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
        /// Saves the return as JSON. It first checks the year, then asks about missing purchase or
        /// sale dates on the land grids, checks DBPath, builds the typed file name, replaces any
        /// older file, writes, and optionally stores the file in the database under "ITR6". The
        /// loops use the form field i, which the IE-4 total also uses.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {

            blnSaveReturn = true;
            string strFileName, strFolderName;

            // This is an ordinal string compare, so "2026-27" and any later year in the same
            // format stop the save.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            {
                TPITRMod1.OldITRMsg();
                return;
            }

            // The upper bound is NonEmptyColumnCount - 1, so a sheet with five or fewer used
            // columns does not enter the loop. Example: 7 used columns check columns 4 to 6.
            var loopTo = this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            // Columns before 4 are skipped, so the check starts at column 4 of the sheet.
            for (i = 4; i <= loopTo; i++)
            {
                // Only rows with a positive value in row 4 need both dates; the dates sit in rows
                // 14 and 15 here but in rows 15 and 16 on the LTCG sheet.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text)))
                {
                    // Answering Yes stops the save so the date can be fixed; any other answer
                    // moves on to the next column.
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            // Same date check for the LTCG land grid, starting at column 4.
            var loopTo1 = this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo1; i++)
            {
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            // An empty DBPath stops the save before any file name is built or any file is touched.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            // The suffix keeps each return type in its own file: "R" for Revised, "T" for
            // Rectification, "D" for Defective, and none for any other type. For example, assessee
            // 12 in "2024-25" gives "ITR-6 12 2024-25R" when revised.
            if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            // The ITR folder is created if missing before the older file is looked up.
            strFolderName = TPITRMod1.DBPath + @"\ITR";
            if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolderName) == false)
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolderName);

            // An existing file of the same name is deleted first, so the new save replaces it
            // instead of keeping the old contents.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);

            // The database copy and the "Form Saved" label still run when the JSON write returns
            // false.
            if (GenerateJson(strFileName) == false)
                TPITRMod1.ShowErrorMessage("");

            // The database copy is filed under the key "ITR6" with the same path that the JSON was
            // written to.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB obj = new clsSaveXMLtoDB();
                obj.savefilestoDB("ITR6", strFileName);
            }

            // A red "Form Saved" shows the save ran through to this point. It is set even when the
            // JSON write reported false.
            this.lblFillFrom.Text = "Form Saved";
            this.lblFillFrom.ForeColor = Color.Red;
        }
    }
}
