/*
 * Fills Word templates through named bookmarks to produce an acknowledgement and a full return
 * preview, saves each under the ITRWord folder, then either passes it to ConvertPDF or opens it.
 * It also drives the FarPoint schedule grids: a forward advance adds a row, and a picked "code -
 * description" entry is split across two columns. The control properties move TextChanged, Change,
 * Advance and MouseDown handlers whenever a control is assigned, which ties several input boxes to
 * one shared recalculation handler. The additional-tax boxes form a chain that runs from the
 * aggregate liability through the rate-based extra tax and net payable to tax due. Saving checks
 * capital-gains dates and the shared folder, builds a file name from TPITRMod1's assessee number
 * and year, writes JSON, and can also copy the file to the database.
 */
using Application = System.Windows.Forms.Application;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.FileIO;
using System.CodeDom.Compiler;
using System.IO.Compression;
using System.Net.NetworkInformation;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using static ElvaTec.clsLogin;
using BriteRex.API21;
using ElveTra.My;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Strings = Microsoft.VisualBasic.Strings;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;
using VB = Microsoft.VisualBasic;
using static BriteRex.API21.ITR7U_24MainJson;
using static ElveTra.TPITRMod1;

// Members that the files of frmITR7_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR7_25
    {

        /// <summary>
        /// Builds the acknowledgement from the Acknowledgement20U template: every form value is
        /// written at a named bookmark and the document is saved by PAN and year. Any exception is
        /// sent to ClsError's log and report, not to the caller.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // Resets the VB error state before the try, so the catch block records only an error
            // raised during this run.
            ProjectData.ClearProjectError();
            try
            {
                // The comparison is binary and exact, so only a truly empty PAN is rejected; a PAN
                // of spaces gets past this check.
                if (Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    return;
                }
                // The wait cursor stays on through the template load, the address lookup and the
                // save, and goes back to default only once the document has been opened or
                // converted.
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                // The template path has no extension and the file is read as Docx; if it is absent
                // or unreadable the constructor throws and control jumps to the catch.
                Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\" + "Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                Syncfusion.DocIO.DLS.BookmarksNavigator bmn = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
                // wCF is the bold 11pt Times New Roman format. It applies only where
                // ApplyCharacterFormat(wCF) is chained after InsertText; every other bookmark
                // keeps the template's own formatting.
                Syncfusion.DocIO.DLS.WCharacterFormat wCF = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                Syncfusion.DocIO.DLS.WCharacterFormat wcf = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                wCF.Bold = true;
                wCF.FontSize = 11f;
                wCF.FontName = "Times New Roman";
                // Each MoveToBookmark places the navigator at a bookmark, and the InsertText that
                // follows writes there. A pair must stay in this order, because text inserted
                // without a move lands at whatever bookmark was visited last.
                bmn.MoveToBookmark("AY");
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY));
                bmn.MoveToBookmark("FY");
                // InsertText returns the inserted text range, which is why the format can be
                // applied in the same expression and touches only that text. Both the AY and FY
                // bookmarks receive strAY.
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(wCF);
                // The assessee name goes into two bookmarks: trimmed at ReceivedWithanks and as
                // typed at LastName.
                bmn.MoveToBookmark("ReceivedWithanks");
                bmn.InsertText(Strings.Trim(txtAssesseeName.Text));
                bmn.MoveToBookmark("LastName");
                bmn.InsertText(txtAssesseeName.Text);
                // The form number is a fixed string. Status, filing section and acknowledgement
                // number are copied from the combo and text box text as displayed.
                bmn.MoveToBookmark("FormNumber");
                bmn.InsertText("ITR-7U");
                bmn.MoveToBookmark("Status");
                bmn.InsertText(cboStatus.Text);
                bmn.MoveToBookmark("filed_us");
                bmn.InsertText(cboReturnCode.Text);
                bmn.MoveToBookmark("eAckNo");
                bmn.InsertText(txtOrgAckNo.Text);
                // Mid is 1-based and yields one character per box. For a PAN shorter than the
                // position it returns an empty string, so the box stays blank and nothing throws;
                // for "ABCDE", PAN5 gets "E" and PAN6 through PAN10 stay empty.
                bmn.MoveToBookmark("PAN1");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
                bmn.MoveToBookmark("PAN2");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
                bmn.MoveToBookmark("PAN3");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
                bmn.MoveToBookmark("PAN4");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
                bmn.MoveToBookmark("PAN5");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
                bmn.MoveToBookmark("PAN6");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
                bmn.MoveToBookmark("PAN7");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
                bmn.MoveToBookmark("PAN8");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
                bmn.MoveToBookmark("PAN9");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
                bmn.MoveToBookmark("PAN10");
                // Characters after the tenth are never written anywhere, so an over-long PAN is
                // cut short in the boxes, though the file name below still uses the full text.
                bmn.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
                // The four address lines, city, state and country go in as typed, with no
                // trimming, unlike the first name bookmark.
                bmn.MoveToBookmark("FlatDoorBuilding");
                bmn.InsertText(txtAddress1.Text);
                bmn.MoveToBookmark("NameOfPremises");
                bmn.InsertText(txtAddress2.Text);
                bmn.MoveToBookmark("RoadStreet");
                bmn.InsertText(txtAddress3.Text);
                bmn.MoveToBookmark("AreaLocality");
                bmn.InsertText(txtAddress4.Text);
                bmn.MoveToBookmark("TownCity");
                bmn.InsertText(txtCity.Text);
                bmn.MoveToBookmark("State");
                bmn.InsertText(cboState.Text);
                bmn.MoveToBookmark("Country");
                bmn.InsertText(cboCountry.Text);
                // The PIN is spread over six one-character boxes the same way; a five-digit entry
                // leaves PIN6 empty and a seventh digit is dropped.
                bmn.MoveToBookmark("PIN1");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
                bmn.MoveToBookmark("PIN2");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
                bmn.MoveToBookmark("PIN3");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
                bmn.MoveToBookmark("PIN4");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
                bmn.MoveToBookmark("PIN5");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
                bmn.MoveToBookmark("PIN6");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 6, 1));
                // strIPAddress stays empty when the host has no IPv4 address, and the IPAddress
                // bookmark then receives an empty string.
                string strIPAddress = "";
                // Resolves the machine's own host name to its address list; a resolution failure
                // throws and ends the handler through the catch.
                var ips = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                // The loop keeps overwriting the variable, so when there are several IPv4
                // addresses the last one in the list is used.
                foreach (var ip in ips)
                {
                    // Only InterNetwork (IPv4) entries are taken; IPv6 addresses are passed over.
                    if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strIPAddress = ip.ToString();
                    }
                }

                // From here on every value is chained to the bold format, so the dates, IP,
                // verification PAN, verifier name and amounts all print bold.
                bmn.MoveToBookmark("AckDate");
                bmn.InsertText(mskRetDate.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("IPAddress");
                bmn.InsertText(strIPAddress).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("AckPan");
                bmn.InsertText(txtVerfPAN.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("VerifiedPerson");
                bmn.InsertText(txtFullName.Text).ApplyCharacterFormat(wCF);
                // Ack1b through Ack1i receive the updated-return figures that the TextChanged
                // chain further down keeps current, so the values shown are whatever that chain
                // last computed.
                bmn.MoveToBookmark("Ack1b");

                bmn.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(wCF);

                bmn.MoveToBookmark("Ack1b1");
                bmn.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1e");
                // Wrapping in Val and ToString normalises the text: an empty box prints "0",
                // "12abc" prints "12", and "1,200" prints "1" because Val stops at the comma. The
                // unwrapped boxes are printed exactly as they stand.
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1f");

                // The additional tax and tax due are inserted raw, so an empty box leaves its
                // bookmark empty instead of showing "0".
                bmn.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1g");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1h");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1i");
                bmn.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(wCF);
                // The file name is the PAN followed by the first four characters of strAY; for PAN
                // "ABCDE1234F" and year "2024-25" it is "ABCDE1234F2024_ITR7U_Ack.docx". A second
                // run for the same PAN and year overwrites the file.
                doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack.docx");
                // The PDF path is built from the same parts without ".docx", so it must match the
                // name saved just before.
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack");
                }
                else
                {
                    // Otherwise Process.Start opens the saved .docx with the program associated
                    // with that extension.
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack" + ".docx");
                }

                this.Cursor = System.Windows.Forms.Cursors.Default;
            }
            catch (Exception ex)
            {
                // SetProjectError stores the exception so that LogError and ReportErrors can read
                // it; ClearProjectError afterwards leaves no error pending for the next handler.
                ProjectData.SetProjectError(ex);
                // The procedure name is passed by ref and is the text that LogError receives, so
                // it identifies the handler in the log.
                string strProcName = "frmITR7U - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


        /// <summary>
        /// Produces the full return preview: opens the ITR7-26 template, lets each section routine
        /// fill its bookmarks, and saves the document under a name built from PAN and financial
        /// year.
        /// </summary>
        private void PicPreview_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                // The PAN is part of the output file name, so an empty PAN stops the preview
                // before any document is built.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    MessageBox.Show("Enter PAN of the Assessee after that click here.", Application.ProductName, MessageBoxButtons.OK);
                    return;
                }

                // Sets the wait cursor a second time, after the PAN check has passed.
                this.Cursor = Cursors.WaitCursor;

                // word_rt holds the same template path that the constructor below spells out
                // again.
                string word_rt = Application.StartupPath + "\\Report\\ITR7-26";

                // The template path has no extension, and FormatType.Automatic lets DocIO detect
                // the format from the file content.
                WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR7-26", Syncfusion.DocIO.FormatType.Automatic);
                BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
                // Two 9pt Times New Roman formats are made: bold, which every routine receives,
                // and plain, which only WordHP receives as a fourth argument.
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
                // Every routine gets the navigator, format and document by ref, so any of them can
                // replace one of these objects and the routines after it, and the Save, would use
                // the replacement.
                WordLA_ET_VC_AI_ER(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordCG_OS_OA_BP(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                Word115TD_BTI_BTII(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordBS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordI_J_K(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordEC_IE(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                // WordHP is called with four arguments, the plain format being the extra one,
                // unlike the three-argument calls around it.
                WordHP(ref bookmarksNavigator, ref paraFormatBold, ref doc, ref paraFormatSimple);
                WordCYLA_PTI_SI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordIT_TDS_TCS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordVerification(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFSI_TR_SH_BA(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                // The same navigator instance is shared by all routines, so each one must move to
                // its own bookmarks before inserting text.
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
                // Uses the same error path as the acknowledgement handler; exc only holds the
                // caught exception.
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                // This name passed to LogError is "frmITR7", without a "U", unlike the
                // acknowledgement handler's.
                string strProcName = "frmITR7 - PicPreview_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }



        }
        /// <summary>
        /// Each underscore field holds one control instance. None of them has a wrapping property
        /// here, so assigning one attaches no event handler.
        /// </summary>
        private global::System.Windows.Forms.Label _Label33;

        private global::System.Windows.Forms.Label _Label397;

        private global::System.Windows.Forms.Label _Label400;

        private global::System.Windows.Forms.Label _Label401;

        private global::System.Windows.Forms.Label _Label402;

        private global::System.Windows.Forms.Label _Label411;

        private global::System.Windows.Forms.Label _Label414;

        private global::System.Windows.Forms.Label _Label426;

        private global::System.Windows.Forms.Label _Label431;

        private global::System.Windows.Forms.Label _Label559;

        private global::System.Windows.Forms.Label _Label560;

        private global::System.Windows.Forms.Label _Label561;

        private global::System.Windows.Forms.Label _Label596;

        private global::System.Windows.Forms.Label _Label597;

        private global::System.Windows.Forms.Label _Label598;

        private global::System.Windows.Forms.Label _Label599;

        private global::System.Windows.Forms.Label _Label600;

        private global::System.Windows.Forms.Label _Label601;

        private global::System.Windows.Forms.Label _Label602;

        private global::System.Windows.Forms.Label _Label69;

        private global::System.Windows.Forms.Label _Label708;

        private global::System.Windows.Forms.Label _Label735;

        private global::System.Windows.Forms.Label _Label736;

        private global::System.Windows.Forms.Label _Label737;

        /// <summary>
        /// The button, combo, group box and masked box fields are plain references too; they stay
        /// null until assigned.
        /// </summary>
        private global::System.Windows.Forms.Button _btnITRDetails;

        private global::System.Windows.Forms.Button _btnSchAI;

        private global::System.Windows.Forms.ComboBox _cbo92E;

        private global::System.Windows.Forms.ComboBox _cboBankFlag;

        private global::System.Windows.Forms.ComboBox _cboCapacity;

        private global::System.Windows.Forms.ComboBox _cboFirstReturnFlag;

        private global::System.Windows.Forms.ComboBox _cboIE2AnyIncomeTaxable;

        private global::System.Windows.Forms.GroupBox _grbITRDetails;

        private global::System.Windows.Forms.Label _lblInstruction;

        private global::System.Windows.Forms.MaskedTextBox _mskDateOfFreshReg;

        private global::System.Windows.Forms.MaskedTextBox _mskSpecifiedDateUs115TD;

        /// <summary>
        /// Spread and sheet fields keep the FpSpread and its SheetView separate, so the grid and
        /// the sheet holding its cells can be assigned independently.
        /// </summary>
        private global::FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private global::FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        /// <summary>
        /// The text box fields from here are references only; reading their Text before assignment
        /// throws NullReferenceException.
        /// </summary>
        private global::System.Windows.Forms.TextBox _txtAccretedIncomeSection115TD;

        private global::System.Windows.Forms.TextBox _txtAddIncIntstPayb;

        private global::System.Windows.Forms.TextBox _txtAddIncPay115TDMarginalRate;

        private global::System.Windows.Forms.TextBox _txtFMVAsstAcqPeriodFromDateCrtn;

        private global::System.Windows.Forms.TextBox _txtFMVAsstAcqrdRfrdSec101;

        private global::System.Windows.Forms.TextBox _txtFMVAsstTrnfsrdSec115TD2;

        private global::System.Windows.Forms.TextBox _txtFMVTotTrustInst;

        private global::System.Windows.Forms.TextBox _txtFMVTotal;

        private global::System.Windows.Forms.TextBox _txtITRDetails;

        private global::System.Windows.Forms.TextBox _txtInterestPayable115TE;

        private global::System.Windows.Forms.TextBox _txtLessTotLiaTrustInst;

        private global::System.Windows.Forms.TextBox _txtLiabilityRespectofAsset4Above;

        private global::System.Windows.Forms.TextBox _txtNetPaybleRefble;

        private global::System.Windows.Forms.TextBox _txtNetTaxPyblOn115TDInc;

        private global::System.Windows.Forms.TextBox _txtNetValAsst;

        private global::System.Windows.Forms.TextBox _txtPassThroughIncome;

        private global::System.Windows.Forms.TextBox _txtSchAINetConsdrnTrnsfrCapAsst;

        private global::System.Windows.Forms.TextBox _txtSchKPartE3;

        private global::System.Windows.Forms.TextBox _txtTaxIntstPaid;


        /// <summary>
        /// As a field, the flag keeps its value between handler calls and starts as false.
        /// </summary>
        private bool blnPartBTIB2;
        /// <summary>
        /// A form-level int starts at 0 and keeps its value across calls.
        /// </summary>
        private int j;
		/// <summary>
		/// These sheets are auto-properties, so assigning them wires nothing.
		/// </summary>
		internal virtual SheetView sprDtlsEquityShareEndPrvYr_Sheet1 { get; set; }
		internal virtual SheetView sprDtlsSHEndPreviousYearUC_Sheet1 { get; set; }

        /// <summary>
        /// Grows the FAB grid by one row on a forward advance.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is false for a backward move, which leaves the row count unchanged.
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAB_Sheet1;
            SheetView sheet = sheetView;
            // sheetView and sheet name the same object. checked makes a count already at
            // int.MaxValue throw OverflowException instead of wrapping to a negative number.
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Runs when the FAB combo list closes and splits the chosen entry; for "A1 - Item", column
        /// 0 becomes "A1" and column 1 becomes "Item".
        /// </summary>
        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            // Only a value containing "-" is split, so a pick without a dash stays whole in column
            // 0 and column 1 is left as it was.
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                // Split is called twice on the same string, once per part; both calls give the
                // same array, so the two cells always come from one split.
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            // Focus moves to column 2 of the edited row whether or not anything was split.
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }


		/// <summary>
		/// Applies the same split on a key press, to the active row, for entries that did not come
		/// through CloseUp.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			// Any key press once column 0 holds a committed dash splits it, whether the value was
			// picked or typed; a typed "5-6" becomes "5" in column 0 and "6" in column 1.
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// The key-up twin of the handler above. After the key-down split, column 0 holds no dash,
		/// so this pass finds nothing to do.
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
        /// FAC grid: the same forward-advance row growth, under the same checked overflow rule.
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
        /// FAC combo close: the same two-column split, followed by the move to column 2.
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
            // Because SetActiveCell is outside the check, focus jumps to column 2 even when the
            // list is closed with no choice made.
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// FAC key-down split on the active row, so keyboard entry ends in the same two-column
		/// shape.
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
		/// FAC key-up split; it acts only while column 0 still holds a dash.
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
        /// FAD grid: a forward advance adds one row.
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
		/// FAD key-down split on the active row; a description holding a second dash keeps only its
		/// text up to that dash.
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
		/// FAD key-up split, matching the key-down handler cell for cell.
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
        /// FAE grid: a forward advance adds one row.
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
		/// FAE combo close: the split works on columns 10 and 11. No SetActiveCell follows, so
		/// focus stays on the edited cell.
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
				// The dash check reads column 10 of e.Row, so the split runs only when that cell
				// holds a dash, whatever the active row's text is.
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        /// <summary>
        /// FAF grid: a forward advance adds one row.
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
		/// FAF combo close splits columns 0 and 1 and then moves focus to column 2.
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
		/// FAF key-down split on the active row.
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
		/// FAF key-up split on the active row.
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
        /// FAG grid: a forward advance adds one row.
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
		/// FAG combo close splits columns 0 and 1 but does not move focus, so the cursor stays in
		/// column 0.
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
		/// FAG key-down split on the active row.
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
		/// FAG key-up split on the active row.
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
            // The single & evaluates both sides, so the active row's cell text is read even when
            // the active column is not 0; only the result decides whether the split runs.
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        /// <summary>
        /// Same guard on key release; once the code is split, column 0 has no dash and nothing more
        /// happens.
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
        /// A plain auto-property: assigning a spread here attaches no Change handler, unlike sprOS2
        /// and sprOSSI.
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
			int lResult = 0;
			// NonEmptyRowCount is taken to end at the last filled row. If an empty row sits above
			// a filled one, the rows after the count are left out of the totals.
			int lCount = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			// Example: rows with column 2 values 100 and 250 and column 3 texts "30" and "75" give
			// 350 in txtSchdSITotal, and 105 in both txtSITAXTotal and txtSplRateTax. An empty
			// column 2 cell adds nothing; a non-numeric string there makes AddObject throw
			// InvalidCastException.
			for (lResult = 0; lResult <= lCount; lResult++)
			{
				// Column 2 is added as a raw cell Value through late-bound AddObject. Column 3 is
				// added as parsed text through Val.
				this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[lResult, 2].Value));
				this.txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text) + Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[lResult, 3].Text));
			}
			// This copies the tax total after Val has parsed it. Text that Val cannot read becomes
			// 0.
			this.txtSplRateTax.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text));
		}
        /// <summary>
        /// Auto-property for the sheet the Change handler sums; replacing it changes which cells
        /// are totalled on the next change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }
        /// <summary>
        /// The property is virtual. An override that skips this setter also skips the event wiring,
        /// so any override must attach and detach the same handlers itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOS2
        {
            get { return _sprOS2; }
            set
            {
                // Unhooking from the old grid before replacing it is what keeps handlers from
                // piling up. Without it, a grid assigned twice would raise Change and MouseDown
                // twice per event. A grid that was swapped out would also keep calling into this
                // form.
                if (_sprOS2 != null)
                {
                    _sprOS2.Change -= sprOS2_Change;
                    _sprOS2.MouseDown -= sprOS2_MouseDown;
                }
                // Assigning null is allowed. It only detaches the old grid's handlers and leaves
                // the property empty, with nothing wired.
                _sprOS2 = value;
                if (_sprOS2 != null)
                {
                    _sprOS2.Change += sprOS2_Change;
                    _sprOS2.MouseDown += sprOS2_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain sheet properties: assigning them wires no handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 { get; set; }

        /// <summary>
        /// Wraps the OS special-income spread; its setter moves three handlers together, so Change,
        /// Advance and MouseDown always follow the same control.
        /// </summary>
        internal virtual FpSpread sprOSSI
        {
            [CompilerGenerated]
            get
            {
                return this._sprOSSI;
            }
            // The setter is marked Synchronized, so it takes a lock on this form instance while
            // swapping the spread and its three handlers. A second assignment on another thread
            // waits until the handler swap is finished.
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // All three spread handlers are detached from the old control before the field is
                // replaced and attached to the new one after. Without the detach, a discarded
                // spread would still call into this form. Without the attach, edits in the new
                // spread would not raise Change, Advance or MouseDown here. A null value leaves
                // the form with no spread events at all.
                ChangeEventHandler value2 = this.sprOSSI_Change;
                AdvanceEventHandler value3 = this.sprOSSI_Advance;
                MouseEventHandler value4 = this.sprOSSI_MouseDown;
                // The old control goes into a local before the field is overwritten, so the detach
                // acts on the control being replaced.
                FpSpread sprOSSI = this._sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Change -= value2;
                    sprOSSI.Advance -= value3;
                    sprOSSI.MouseDown -= value4;
                }
                this._sprOSSI = value;
                // Reading the field back after the store makes the attach act on the new control,
                // or on nothing when null was assigned.
                sprOSSI = this._sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Change += value2;
                    sprOSSI.Advance += value3;
                    sprOSSI.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Replacing this sheet leaves the spread's Change, Advance and MouseDown handlers where
        /// they are. Those are bound to sprOSSI, not to the sheet.
        /// </summary>
        internal virtual SheetView sprOSSI_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return this._sprOSSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._sprOSSI_Sheet1 = value;
            }
        }
		/// <summary>
		/// Another auto-property sheet, with no event wiring.
		/// </summary>
		internal virtual SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1 { get; set; }


		/// <summary>
		/// Adds a blank row each time the user advances past a cell. The grid therefore grows one
		/// row per advance, even when the current row is not the last one.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// FAA grid: a forward advance adds one row, under the same checked overflow rule as the FA
        /// grids.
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

		/// <summary>
		/// FAA key-up split, the release half of the pair; both halves address the active row, not
		/// a row taken from the event.
		/// </summary>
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

        internal virtual TextBox txtDTAA
        {
            [CompilerGenerated]
            get
            {
                return this._txtDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The treaty-relief box is wired to txtWinningFromLotteries_TextChanged. It shares
                // that handler with the lottery, special-rate, pass-through and 115BBE boxes, so a
                // change in any of the five runs the same handler.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtDTAA = this._txtDTAA;
                if (txtDTAA != null)
                {
                    txtDTAA.TextChanged -= value2;
                }
                this._txtDTAA = value;
                txtDTAA = this._txtDTAA;
                if (txtDTAA != null)
                {
                    txtDTAA.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDepreciationSec57
        {
            [CompilerGenerated]
            get
            {
                return this._txtDepreciationSec57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // Depreciation and expenses both raise txtExpensesSec57_TextChanged, so either
                // entry causes the same recalculation.
                EventHandler value2 = this.txtExpensesSec57_TextChanged;
                TextBox txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged -= value2;
                }
                this._txtDepreciationSec57 = value;
                txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtExpensesSec57
        {
            [CompilerGenerated]
            get
            {
                return this._txtExpensesSec57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // Each setter in this form follows the same order: detach from the old control,
                // store the new one, attach to the new one. Skipping the detach would keep the
                // replaced control raising events into this form.
                EventHandler value2 = this.txtExpensesSec57_TextChanged;
                TextBox txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged -= value2;
                }
                this._txtExpensesSec57 = value;
                txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// These income boxes are auto-properties, so no TextChanged handler is attached when they
        /// are assigned, and edits in them recalculate nothing by themselves.
        /// </summary>
        internal virtual TextBox txtGrossIncome { get; set; }

        internal virtual TextBox txtHPIncome { get; set; }
        internal virtual TextBox txtIE2IncomeFromBP { get; set; }
        internal virtual TextBox txtIE2IncomeFromCG { get; set; }
        internal virtual TextBox txtIE2IncomeFromHP { get; set; }
        internal virtual TextBox txtIE2IncomeFromOS { get; set; }

        internal virtual TextBox txtIncChrgAtSpecialRate
        {
            [CompilerGenerated]
            get
            {
                return this._txtIncChrgAtSpecialRate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The special-rate income box also raises txtWinningFromLotteries_TextChanged.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged -= value2;
                }
                this._txtIncChrgAtSpecialRate = value;
                txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Also a plain auto-property with no handler.
        /// </summary>
        internal virtual TextBox txtIncomFromOtherSources { get; set; }

        internal virtual TextBox txtOS68
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The lock from Synchronized covers both the field swap and the handler swap.
                // Another thread therefore cannot see the new box before its handler has been
                // attached.
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS = this._txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }
                this._txtOS68 = value;
                txtOS = this._txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtOS69 is wired to txtOS68_TextChanged, not to a handler of its own.
        /// </summary>
        internal virtual TextBox txtOS69
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS = this._txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }
                this._txtOS69 = value;
                txtOS = this._txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtOS69A uses the same detach, store, attach sequence on txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69A
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69A = this._txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged -= value2;
                }
                this._txtOS69A = value;
                txtOS69A = this._txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtOS69B joins the same handler group.
        /// </summary>
        internal virtual TextBox txtOS69B
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69B = this._txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged -= value2;
                }
                this._txtOS69B = value;
                txtOS69B = this._txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtOS69C joins the same handler group.
        /// </summary>
        internal virtual TextBox txtOS69C
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69C = this._txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged -= value2;
                }
                this._txtOS69C = value;
                txtOS69C = this._txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS69D
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // txtOS68, txtOS69, txtOS69A, txtOS69B, txtOS69C and txtOS69D all raise
                // txtOS68_TextChanged. Any one of the six boxes changing runs the one handler.
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69D = this._txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged -= value2;
                }
                this._txtOS69D = value;
                txtOS69D = this._txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged += value2;
                }
            }
        }
        /// <summary>
        /// This setter takes no lock, unlike the Synchronized ones above. It moves
        /// txtDividendsIncome_TextChanged, so edits in this box run the dividends handler.
        /// </summary>
        internal virtual TextBox txtOSOthers
        {
            get { return _txtOSOthers; }
            set
            {
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
                }
                _txtOSOthers = value;
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOSTot115BBE
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSTot115BBE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The 115BBE total is in the txtWinningFromLotteries_TextChanged group. Anything
                // that assigns this box's Text therefore runs the lottery group's handler as well.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtOSTot115BBE = this._txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged -= value2;
                }
                this._txtOSTot115BBE = value;
                txtOSTot115BBE = this._txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTotSI
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSTotSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The special-rate total box shares txtIncomeFrmOthSrc_TextChanged with
                // txtIncomeFrmOthSrc, not with the lottery group that feeds it. A change to this
                // total is handled as a change to income from other sources.
                EventHandler value2 = this.txtIncomeFrmOthSrc_TextChanged;
                TextBox txtOSTotSI = this._txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged -= value2;
                }
                this._txtOSTotSI = value;
                txtOSTotSI = this._txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOS_SI_PassIncome
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The pass-through income box joins the txtWinningFromLotteries_TextChanged group.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged -= value2;
                }
                this._txtOS_SI_PassIncome = value;
                txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged += value2;
                }
            }
        }
        /// <summary>
        /// This box and four below all move txtOSaggrtvaluewithoutcons562x_TextChanged, so an edit
        /// in any of the five runs that single handler.
        /// </summary>
        internal virtual TextBox txtOSaggrtvaluewithoutcons562x
        {
            get { return _txtOSaggrtvaluewithoutcons562x; }
            set
            {
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtOSaggrtvaluewithoutcons562x = value;
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }
        /// <summary>
        /// Other gross income is the only box in this file whose handler is named after itself. Its
        /// edits go to that handler alone.
        /// </summary>
        internal virtual TextBox txtOtherGrossIncome
        {
            get { return _txtOtherGrossIncome; }
            set
            {
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
                }
                // The field is stored after the old handler is removed and before the new one is
                // added. Reversing these steps would detach from the new box and leave the old one
                // attached.
                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }
        /// <summary>
        /// The two total boxes written by sprIncChargebleIT3_Change are auto-properties, so those
        /// writes raise no handler attached here.
        /// </summary>
        internal virtual TextBox txtSITAXTotal { get; set; }
        internal virtual TextBox txtSchdSITotal { get; set; }

        internal virtual TextBox txtWinningFromLotteries
        {
            [CompilerGenerated]
            get
            {
                return this._txtWinningFromLotteries;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // In the setter for the box whose name the shared lottery handler carries, the
                // handler is moved from the old control to the new one. If the new box is null,
                // nothing is attached.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtWinningFromLotteries = this._txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    txtWinningFromLotteries.TextChanged -= value2;
                }
                this._txtWinningFromLotteries = value;
                txtWinningFromLotteries = this._txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    txtWinningFromLotteries.TextChanged += value2;
                }
            }
        }
        /// <summary>
        /// Joins the shared 562x handler; the setter takes no lock.
        /// </summary>
        internal virtual TextBox txtanyotherpropinadeqcons562x
        {
            get { return _txtanyotherpropinadeqcons562x; }
            set
            {
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtanyotherpropinadeqcons562x = value;
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }
        /// <summary>
        /// Joins the shared 562x handler as well.
        /// </summary>
        internal virtual TextBox txtanyotherpropwithoutcons562x
        {
            get { return _txtanyotherpropwithoutcons562x; }
            set
            {
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtanyotherpropwithoutcons562x = value;
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }
        /// <summary>
        /// Joins the shared 562x handler as well.
        /// </summary>
        internal virtual TextBox txtimmovpropinadeqcons562x
        {
            get { return _txtimmovpropinadeqcons562x; }
            set
            {
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtimmovpropinadeqcons562x = value;
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }
        /// <summary>
        /// Fifth member of the shared 562x group.
        /// </summary>
        internal virtual TextBox txtimmovpropwithoutcons562x
        {
            get { return _txtimmovpropwithoutcons562x; }
            set
            {
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
                _txtimmovpropwithoutcons562x = value;
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        /// <summary>
        /// These backing fields are meant to be set only through the properties above. Assigning a
        /// field directly skips the detach and attach, leaving handlers on the wrong control or on
        /// none.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FpSpread _sprOSSI;

        private SheetView _sprOSSI_Sheet1;

        private TextBox _txtDTAA;

        private TextBox _txtDepreciationSec57;

        private TextBox _txtExpensesSec57;

        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtOS68;

        private TextBox _txtOS69;

        private TextBox _txtOS69A;

        private TextBox _txtOS69B;

        private TextBox _txtOS69C;

        private TextBox _txtOS69D;

        private TextBox _txtOSOthers;

        private TextBox _txtOSTot115BBE;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS_SI_PassIncome;

        private TextBox _txtOSaggrtvaluewithoutcons562x;

        private TextBox _txtOtherGrossIncome;

        private TextBox _txtWinningFromLotteries;

        private TextBox _txtanyotherpropinadeqcons562x;

        private TextBox _txtanyotherpropwithoutcons562x;

        private TextBox _txtimmovpropinadeqcons562x;

        private TextBox _txtimmovpropwithoutcons562x;


		/// <summary>
		/// When the handler below writes the additional tax, this box's TextChanged recomputes net
		/// payable right away.
		/// </summary>
		internal virtual TextBox txtITRUAddiTaxLia
		{
			get
			{
				return this._txtITRUAddiTaxLia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on every set. Removal still works because delegates over
				// the same method and the same form instance compare equal, so -= finds the one
				// the previous set added.
				EventHandler value2 = new EventHandler(this.txtITRUAddiTaxLia_TextChanged);
				TextBox textBox = this._txtITRUAddiTaxLia;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAddiTaxLia = value;
				textBox = this._txtITRUAddiTaxLia;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// The aggregate box drives the whole chain. Together with 234F and the refund-issued
		/// aggregate, it is one of three inputs wired to txtAggTaxLiaRefundNotIssue_TextChanged.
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
		/// Net payable has no handler, so a change to it does not reach tax due by itself; that is
		/// why the chain calls the tax-due handler directly.
		/// </summary>
		internal virtual TextBox txtITRUNetAmtPayable
		{
			get
			{
				return this._txtITRUNetAmtPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUNetAmtPayable = value;
			}
		}

		/// <summary>
		/// Wired to its own handler, so entering the amount paid refreshes tax due at once.
		/// </summary>
		internal virtual TextBox txtITRUTax140B
		{
			get
			{
				return this._txtITRUTax140B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUTax140B_TextChanged);
				TextBox textBox = this._txtITRUTax140B;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUTax140B = value;
				textBox = this._txtITRUTax140B;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Tax due is an output only; writing it triggers nothing.
		/// </summary>
		internal virtual TextBox txtITRUTaxDue
		{
			get
			{
				return this._txtITRUTaxDue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTaxDue = value;
			}
		}

		/// <summary>
		/// These two totals are stored and read but drive no calculation; their values are only
		/// copied into the acknowledgement.
		/// </summary>
		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return this._txtITRUTotIncPartBTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual TextBox txtITRUtotInconLastValidRet
		{
			get
			{
				return this._txtITRUtotInconLastValidRet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUtotInconLastValidRet = value;
			}
		}

        /// <summary>
        /// Backing fields for the chain's boxes; they are replaced only through the Synchronized
        /// setters above.
        /// </summary>
        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;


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
            // Worked chain: not-issued 10000, issued 0, 234F 1000 and index 0 give base 9000 and
            // additional tax 2250. Net payable is then 10000 + 0 + 2250 = 12250, and with 5000
            // paid, tax due is 7250. Each write above also runs the net-payable handler through
            // TextChanged, and the direct call ensures it runs last.
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Example: 10000 not issued, 0 issued and 2250 additional give 12250, even though 234F of
        /// 1000 reduced the base used for the rate.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is the two aggregates plus the additional tax. The 234F amount,
            // subtracted only for the rate base, is not taken off here.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Example: net payable 12250 and 13000 paid give -750 at first, which the check below
        /// replaces with 0.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less the amount in txtITRUTax140B, floored at zero so an
            // overpayment never shows as a negative due.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0.0)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }


        /// <summary>
        /// Wraps the return-type combo so that every selection change reruns the additional-tax
        /// calculation.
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
                // The handler is taken into a local once, so the same delegate is used for both
                // the removal and the addition.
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
		/// The 234F box feeds the rate base, so changing it reruns the whole aggregate handler.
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
		/// The refund-issued aggregate is the third input on the same handler, so a change to
		/// either aggregate recomputes everything downstream.
		/// </summary>
		internal virtual TextBox txtITRUAggTaxLiaRefundIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRUAggTaxLiaRefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAggTaxLiaRefundIssue = value;
				textBox = this._txtITRUAggTaxLiaRefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

        /// <summary>
        /// Backing fields for the combo and two inputs; changing them directly leaves the chain
        /// unwired.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the return type reruns the liability calculation through its TextChanged
            // handler, which is called with null arguments.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

		/// <summary>
		/// Print button: applies the same empty-PAN guard and then hands everything to
		/// WordITRV_Preview, called with no arguments.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			// The cursor shows wait only for the duration of the synchronous preview call and is
			// reset after it.
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}
        /// <summary>
        /// Save button: checks dates and the folder setting, builds a file name by return type,
        /// replaces any earlier file, writes JSON, and may copy the result to the database.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {

            // The flag is set before any check, so it is already true even when a check below
            // stops the save.
            blnSaveReturn = true;
            string strFileName, strFolderName;

            // This is an ordinal string compare, so "2026-27" and any later year in the same
            // format stop the save.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            {
                TPITRMod1.OldITRMsg();
                return;
            }

            // The loop bound is the sheet's non-empty column count minus one, so columns past the
            // last filled one are never checked.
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

            // The LTCG sheet goes through the same column walk, with its dates read from rows 15
            // and 16.
            var loopTo1 = this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo1; i++)
            {
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            // The folder check comes after the date prompts, so a user may answer those first and
            // then be stopped here.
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
                // Any other text in the return-type combo, including an empty one, gives the name
                // without a suffix; the comparisons are exact and case-sensitive.
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            // Creating the folder when it is absent lets the first save on a new shared path
            // succeed; CreateDirectory also creates any missing parents.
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

            // The database copy is stored under "ITR6" and the same file name, and only when
            // blnSaveinDB is set.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB obj = new clsSaveXMLtoDB();
                obj.savefilestoDB("ITR6", strFileName);
            }

            // The label turns red with "Form Saved" at the end of every run that gets this far,
            // whatever the JSON write returned.
            this.lblFillFrom.Text = "Form Saved";
            this.lblFillFrom.ForeColor = Color.Red;
        }
    }
}
