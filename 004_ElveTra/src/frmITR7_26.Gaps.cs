/*
 * Builds an acknowledgement Word document from the form's fields, keeps several FarPoint grids
 * growing and splitting combo picks, recomputes grid and tax totals, saves the return to a shared
 * folder, and imports Form 10B JSON into a side-by-side grid. Much of the code is control
 * properties whose setters detach a TextChanged or SelectedIndexChanged handler from the outgoing
 * control and attach it to the incoming one, so the wiring follows whichever control is assigned.
 * The additional-tax figures form a chain: the two aggregate boxes, the 234F box and the
 * return-type combo feed txtAggTaxLiaRefundNotIssue_TextChanged, which sets the additional tax and
 * then calls the net-payable and tax-due handlers in that order. The two save handlers set
 * blnSaveReturn, check the shared folder path, pick a file name from the return type, delete any
 * earlier file, generate the file and may store it in the database. The acknowledgement and print
 * handlers stop when the PAN box is empty.
 */
using Application = System.Windows.Forms.Application;
using BriteRex.API21;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Strings = Microsoft.VisualBasic.Strings;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.Remoting.Channels;
using System.Security.Cryptography;
using System.Windows.Forms;
using System.Xml.XPath;
using System;
using VB = Microsoft.VisualBasic;
using my = ElveTra.My.MyProject;
using static BriteRex.API21.ITR7U_24MainJson;
using static BriteRex.API21.ITR7_25MainJson;
using static ElveTra.TPITRMod1;
using static Microsoft.VisualBasic.Conversion;

// Members that the files of frmITR7_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR7_26
    {


        /// <summary>
        /// Fills a Word template at its bookmarks with the return's header, assessee name, PAN and
        /// PIN characters, address, verifier details and seven acknowledgement figures, and saves
        /// it as a .docx under ITRWord. It then either hands the file to ConvertPDF or opens it,
        /// depending on chkPDF. An empty PAN stops it before any file work, and any exception is
        /// recorded through ClsError with the procedure name set in the catch.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // Clears the Visual Basic Err state before the work starts, so the catch below begins
            // from a clean error record.
            ProjectData.ClearProjectError();
            try
            {
                // Only a blank PAN is refused, and CompareString treats a null Text as blank too.
                // A PAN of any other length goes on: Mid returns an empty string for a start past
                // the end, so an eight-character PAN fills PAN1 to PAN8 and leaves PAN9 and PAN10
                // empty, while characters past the tenth are not written.
                if (Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    return;
                }
                // The wait cursor covers loading, filling and saving; it is put back to Default as
                // the last step of the try.
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                // The template is read from the Report folder beside the executable, under a name
                // with no extension, and is parsed as Docx whatever the name says.
                Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\" + "Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                // The navigator keeps one current bookmark: each MoveToBookmark selects the target
                // and the following InsertText writes there, so every value must come right after
                // the move to its own bookmark.
                Syncfusion.DocIO.DLS.BookmarksNavigator bmn = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
                // wCF is the bold 11-point Times New Roman format. It reaches only the inserts
                // that chain ApplyCharacterFormat(wCF), and the rest keep whatever formatting the
                // template holds at the bookmark.
                Syncfusion.DocIO.DLS.WCharacterFormat wCF = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                Syncfusion.DocIO.DLS.WCharacterFormat wcf = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                wCF.Bold = true;
                wCF.FontSize = 11f;
                wCF.FontName = "Times New Roman";
                // AY and FY both receive the trimmed strAY; only the FY copy is made bold.
                bmn.MoveToBookmark("AY");
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY));
                bmn.MoveToBookmark("FY");
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(wCF);
                // The assessee name is written twice: trimmed at ReceivedWithanks and exactly as
                // typed at LastName.
                bmn.MoveToBookmark("ReceivedWithanks");
                bmn.InsertText(Strings.Trim(txtAssesseeName.Text));
                bmn.MoveToBookmark("LastName");
                bmn.InsertText(txtAssesseeName.Text);
                // The form number is the fixed text ITR-7U, and Status and filed_us take the two
                // combos' visible text, not their indices.
                bmn.MoveToBookmark("FormNumber");
                bmn.InsertText("ITR-7U");
                bmn.MoveToBookmark("Status");
                bmn.InsertText(cboStatus.Text);
                bmn.MoveToBookmark("filed_us");
                bmn.InsertText(cboReturnCode.Text);
                bmn.MoveToBookmark("eAckNo");
                bmn.InsertText(txtOrgAckNo.Text);
                // The PAN is spread one character per bookmark with 1-based Mid; for a PAN of
                // AAAAA0000A, PAN1 gets A and PAN6 gets 0.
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
                bmn.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
                // The four address lines, city, state and country are copied as typed, so an empty
                // box leaves its bookmark empty.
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
                // The PIN is spread over six bookmarks in the same way; for 560001, PIN1 gets 5
                // and PIN6 gets 1, and a seventh character is never written.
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
                // strAddress starts empty and stays empty when the host has no IPv4 address, and
                // the IPAddress bookmark then gets no text.
                string strIPAddress = "";
                // Every address of the local host name is walked and each IPv4 one overwrites the
                // previous, so when there are two IPv4 entries the second in the list is the one
                // printed.
                var ips = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (var ip in ips)
                {
                    if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strIPAddress = ip.ToString();
                    }
                }

                // From here every insert is bold. AckDate takes the masked box's Text as the
                // control returns it, mask characters included when the control is set to keep
                // them.
                bmn.MoveToBookmark("AckDate");
                bmn.InsertText(mskRetDate.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("IPAddress");
                bmn.InsertText(strIPAddress).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("AckPan");
                bmn.InsertText(txtVerfPAN.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("VerifiedPerson");
                bmn.InsertText(txtFullName.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1b");

                // Total income and the last-return figure below it are copied as raw text, so a
                // blank box prints nothing at its bookmark.
                bmn.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(wCF);

                bmn.MoveToBookmark("Ack1b1");
                bmn.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1e");
                // Ack1e, Ack1g and Ack1h pass through Val and back to text. A blank box prints 0,
                // and Val stops at the first character it cannot read, so 1,000 prints as 1 and
                // 12.50 prints as 12.5.
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1f");

                // Ack1f and, below, Ack1i are copied as raw text, unlike their neighbours that go
                // through Val.
                bmn.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1g");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1h");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1i");
                bmn.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(wCF);
                // The output name joins PAN, the first four characters of strAY and
                // _ITR7U_Ack.docx. PAN AAAAA0000A with strAY 2025-26 gives
                // AAAAA0000A2025_ITR7U_Ack.docx in the ITRWord folder, which this method does not
                // create.
                doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack.docx");
                // With chkPDF ticked the same path is handed to ConvertPDF without the .docx
                // extension.
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack");
                }
                else
                {
                    // The saved document is opened through the shell, which starts the program
                    // registered for .docx.
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack" + ".docx");
                }

                // Reached only when every step above succeeded.
                this.Cursor = System.Windows.Forms.Cursors.Default;
            }
            catch (Exception ex)
            {
                // SetProjectError loads the exception into the Visual Basic Err object before
                // LogError and ReportErrors run; the name passed by reference labels the entry,
                // and ClearProjectError resets Err afterwards.
                ProjectData.SetProjectError(ex);
                string strProcName = "frmITR7U - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// These grid, sheet and box references are plain fields: nothing here assigns them or
        /// attaches a handler to them.
        /// </summary>
        private Button _btnLTCG9;

        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private TextBox _txtT2LTCGDTAA;

        private TextBox _txtTILTCGDTAA;

        private TextBox _txtTISTCG30Per;

        private TextBox _txtTISTCGApp;

        private TextBox _txtTISTCGDTAA;

        private TextBox _txtTotalCG;

        private int j;

        /// <summary>
        /// This setter only stores the control. Unlike most properties below, it attaches no
        /// handler, so swapping the box changes no event wiring.
        /// </summary>
        internal virtual MaskedTextBox mskApprovalDate
        {
            get
            {
                return _mskApprovalDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskApprovalDate = value;
            }
        }
		/// <summary>
		/// Auto-properties like these keep whatever is assigned and wire no events.
		/// </summary>
		internal virtual SheetView sprDtlsEquityShareEndPrvYr_Sheet1 { get; set; }
		internal virtual SheetView sprDtlsSHEndPreviousYearUC_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprFirm { get; set; }

        /// <summary>
        /// Adds one row when the sheet raises Advance in the forward direction; a backward advance,
        /// with AdvanceNext false, leaves the row count alone.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAB_Sheet1;
            SheetView sheet = sheetView;
            // sheet and sheetView are the same sheet, so this is RowCount + 1; checked makes an
            // overflow throw instead of wrapping to a negative count.
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Runs when the drop-down in column 0 closes. A pick such as X1 - Alpha becomes X1 in
        /// column 0 and Alpha in column 1, and focus moves to column 2 whether or not anything was
        /// split.
        /// </summary>
        private void sprITR2SchFAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            // The test reads e.Row, the row whose editor closed, so the split lands on the row
            // that was edited even if another row is active.
            if (sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAB_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2);
        }


		/// <summary>
		/// KeyDown and KeyUp run the same split on the active row for any key, arrows included, so
		/// a code still holding a hyphen is split on the next keystroke in the grid.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				// Column 1 is overwritten with the text after the hyphen, replacing anything typed
				// there before.
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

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
        /// Same growth rule as the FAB grid: one new row per forward advance.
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
        /// Same split as FAB. Trim removes the spaces around the hyphen, so both X1 - Alpha and
        /// X1-Alpha give X1 and Alpha.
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
            // Focus goes to column 2 of the closed row even when the text had no hyphen.
            sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// The FAC key handlers mirror the FAB ones, acting on column 0 of the active row.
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
		/// A column 0 text that begins with a hyphen, such as -Alpha, leaves column 0 empty and
		/// puts Alpha in column 1.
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

        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAE_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Unlike the column 0 grids, this handler moves no focus after the split.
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
				// Example: with the closed row active and X1 - Alpha in column 10, column 10
				// becomes X1 and column 11 becomes Alpha.
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAF_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Same split and focus move as FAB, on the FAF grid's columns 0 to 2.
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

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAG_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		/// <summary>
		/// Splits the pick like the others but does not move focus to column 2 afterwards, so entry
		/// stays in column 0.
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

        /// <summary>
        /// The &amp; in the guard does not short-circuit, so the column 0 text of the active row is
        /// read even when another column is active; the split happens only when both tests hold.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            // Unlike the TR handlers, this split runs only while column 0 is the active column.
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            if (!(sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0 & sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-")))
                return;
            string Text = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
            sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
        }

		/// <summary>
		/// Example: rows holding 1000 and 150, then 500 and 75, in columns 2 and 3 give 1500 in
		/// txtSchdSITotal and 225 in both txtSITAXTotal and txtSplRateTax. An empty column 2 cell
		/// adds nothing, but a column 2 Value that is text and not a number throws from AddObject,
		/// whereas column 3 text that Val cannot read counts as 0.
		/// </summary>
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
			// With NonEmptyRowCount 0, lCount is -1 and the body never runs, leaving both sum
			// boxes empty and txtSplRateTax at 0.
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
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted { get; set; }

        /// <summary>
        /// Edits in this box run txtAmtDeemedToBeApplied_TextChanged, the handler also hooked by
        /// txtAmtAppliedSpecifiedMode, txtAmtDeemedToBeApplied and txtRepaymentOfLoan below, so a
        /// change in any of the four runs the same handler.
        /// </summary>
        internal virtual TextBox txtAmtApplied
        {
            get
            {
                return _txtAmtApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once per set so the same one is removed from the old box
                // and added to the new one.
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtApplied = value;
                obj = _txtAmtApplied;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAmtAppliedSpecifiedMode
        {
            get
            {
                return _txtAmtAppliedSpecifiedMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtAppliedSpecifiedMode = value;
                obj = _txtAmtAppliedSpecifiedMode;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAmtDeemedToBeApplied
        {
            get
            {
                return _txtAmtDeemedToBeApplied;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtDeemedToBeApplied = value;
                obj = _txtAmtDeemedToBeApplied;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// This box feeds txtVolContribution_TextChanged, as do txtPreYrAggrIncome,
        /// txtVolContribution and txtVoluntryCorpus.
        /// </summary>
        internal virtual TextBox txtAmtExemption11C
        {
            get
            {
                return _txtAmtExemption11C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtAmtExemption11C = value;
                obj = _txtAmtExemption11C;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Plain setter: the approval number box runs no handler from here.
        /// </summary>
        internal virtual TextBox txtApprovalNo
        {
            get
            {
                return _txtApprovalNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtApprovalNo = value;
            }
        }

        /// <summary>
        /// This box and txtCorpusOtherThan80G both run txtCorpusDonationUS80G_TextChanged_1, the
        /// handler with the _1 suffix.
        /// </summary>
        internal virtual TextBox txtCorpusDonationUS80G
        {
            get
            {
                return _txtCorpusDonationUS80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCorpusDonationUS80G_TextChanged_1;
                TextBox obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusDonationUS80G = value;
                obj = _txtCorpusDonationUS80G;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Whatever its name suggests, this box is wired to txtBusinessTrustIncome_TextChanged, so
        /// its edits run that handler.
        /// </summary>
        internal virtual TextBox txtCorpusNotExemption
        {
            get
            {
                return _txtCorpusNotExemption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBusinessTrustIncome_TextChanged;
                TextBox obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusNotExemption = value;
                obj = _txtCorpusNotExemption;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCorpusOtherThan80G
        {
            get
            {
                return _txtCorpusOtherThan80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCorpusDonationUS80G_TextChanged_1;
                TextBox obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtCorpusOtherThan80G = value;
                obj = _txtCorpusOtherThan80G;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// These auto-properties store the box without attaching any handler, so edits in them
        /// start nothing through these properties.
        /// </summary>
        internal virtual TextBox txtGrossIncome { get; set; }

        internal virtual TextBox txtHPIncome { get; set; }
        internal virtual TextBox txtIE2IncomeFromBP { get; set; }
        internal virtual TextBox txtIE2IncomeFromCG { get; set; }
        internal virtual TextBox txtIE2IncomeFromHP { get; set; }
        internal virtual TextBox txtIE2IncomeFromOS { get; set; }

        internal virtual TextBox txtIncomFromOtherSources { get; set; }

        /// <summary>
        /// Two handlers are attached, txtCGC2_TextChanged first and txtPartB2CGe_TextChanged
        /// second, and a TextChanged event calls them in that order. Both are detached from the old
        /// box before the swap.
        /// </summary>
        internal virtual TextBox txtPartB2CGd
        {
            get
            {
                return _txtPartB2CGd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                EventHandler value3 = txtPartB2CGe_TextChanged;
                TextBox obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                    obj.TextChanged -= value3;
                }

                _txtPartB2CGd = value;
                obj = _txtPartB2CGd;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                    obj.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// Edits here run txtBt2IncomeFromHP_TextChanged and then txtPartB2CGe_TextChanged. The
        /// second is also hooked to txtPartB2CGd, so either box reaches it.
        /// </summary>
        internal virtual TextBox txtPartB2CGe
        {
            get
            {
                return _txtPartB2CGe;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBt2IncomeFromHP_TextChanged;
                EventHandler value3 = txtPartB2CGe_TextChanged;
                TextBox obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                    obj.TextChanged -= value3;
                }

                _txtPartB2CGe = value;
                obj = _txtPartB2CGe;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                    obj.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// txtPartB310, txtPartB311, txtPartB312 and txtPartB39 all hook txtPartB312_TextChanged,
        /// so an edit in any of them runs that handler, while txtPartB313 hooks none.
        /// </summary>
        internal virtual TextBox txtPartB310
        {
            get
            {
                return _txtPartB310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB310 = value;
                obj = _txtPartB310;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPartB311
        {
            get
            {
                return _txtPartB311;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB311 = value;
                obj = _txtPartB311;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPartB312
        {
            get
            {
                return _txtPartB312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB312_TextChanged;
                TextBox obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB312 = value;
                obj = _txtPartB312;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPartB313
        {
            get
            {
                return _txtPartB313;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPartB313 = value;
            }
        }

        /// <summary>
        /// Shares txtCGC2_TextChanged with txtPartB2CGd.
        /// </summary>
        internal virtual TextBox txtPartB37iiid
        {
            get
            {
                return _txtPartB37iiid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                TextBox obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPartB37iiid = value;
                obj = _txtPartB37iiid;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// DebuggerNonUserCode marks these accessors so the debugger can step over them. Edits in
        /// this box run txtPartB37iv_TextChanged, not a handler named after the box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPartB37iiie
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iiie; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged -= txtPartB37iv_TextChanged;
                }

                _txtPartB37iiie = value;
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged += txtPartB37iv_TextChanged;
                }
            }
        }

        /// <summary>
        /// Edits here run txtPartB38_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPartB37v
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37v; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged -= txtPartB38_TextChanged;
                }

                _txtPartB37v = value;
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged += txtPartB38_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPartB39
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB39; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged -= txtPartB312_TextChanged;
                }

                _txtPartB39 = value;
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged += txtPartB312_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPreYrAggrIncome
        {
            get
            {
                return _txtPreYrAggrIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtPreYrAggrIncome = value;
                obj = _txtPreYrAggrIncome;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtRepaymentOfLoan
        {
            get
            {
                return _txtRepaymentOfLoan;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAmtDeemedToBeApplied_TextChanged;
                TextBox obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtRepaymentOfLoan = value;
                obj = _txtRepaymentOfLoan;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtT3LTCGDTAA, txtT3LTCG10Per and txtT3LTCG20Per all hook txtT3LTCGDTAA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtT3LTCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCGDTAA; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCGDTAA = value;
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        /// <summary>
        /// The four T3 short-term boxes, txtT3STCG30Per, txtT3STCGApp, txtT3STCGDTAA and
        /// txtT3STCG15Per, all hook txtT3STCG30Per_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtT3STCG30Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCG30Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCG30Per = value;
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT3STCGApp
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCGApp; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCGApp = value;
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT3STCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCGDTAA; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCGDTAA = value;
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        internal virtual TextBox txtVolContribution
        {
            get
            {
                return _txtVolContribution;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtVolContribution = value;
                obj = _txtVolContribution;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtVoluntryCorpus
        {
            get
            {
                return _txtVoluntryCorpus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged -= value2;
                }

                _txtVoluntryCorpus = value;
                obj = _txtVoluntryCorpus;
                if (obj != null)
                {
                    obj.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Backing fields for the wired properties. Assigning a field directly skips the detach and
        /// attach in the setter, so set the control through its property.
        /// </summary>
        private MaskedTextBox _mskApprovalDate;

        private TextBox _txtAmtApplied;

        private TextBox _txtAmtAppliedSpecifiedMode;

        private TextBox _txtAmtDeemedToBeApplied;

        private TextBox _txtAmtExemption11C;

        private TextBox _txtApprovalNo;

        private TextBox _txtCorpusDonationUS80G;

        private TextBox _txtCorpusNotExemption;

        private TextBox _txtCorpusOtherThan80G;

        private TextBox _txtPartB2CGd;

        private TextBox _txtPartB2CGe;

        private TextBox _txtPartB310;

        private TextBox _txtPartB311;

        private TextBox _txtPartB312;

        private TextBox _txtPartB313;

        private TextBox _txtPartB37iiid;

        private System.Windows.Forms.TextBox _txtPartB37iiie;

        private System.Windows.Forms.TextBox _txtPartB37v;

        private System.Windows.Forms.TextBox _txtPartB39;

        private TextBox _txtPreYrAggrIncome;

        private TextBox _txtRepaymentOfLoan;

        private System.Windows.Forms.TextBox _txtT3LTCGDTAA;

        private System.Windows.Forms.TextBox _txtT3STCG30Per;

        private System.Windows.Forms.TextBox _txtT3STCGApp;

        private System.Windows.Forms.TextBox _txtT3STCGDTAA;

        private TextBox _txtVolContribution;

        private TextBox _txtVoluntryCorpus;


		/// <summary>
		/// Edits here run txtITRUAddiTaxLia_TextChanged, which rebuilds net payable. The liability
		/// handler writes this box's Text, so that event also fires whenever the new text differs
		/// from the old.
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
				// new EventHandler(...) builds the same delegate as a plain method group would.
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
		/// This box, txtITRUAggTaxLiaRefundIssue and txtITRU234F all hook
		/// txtAggTaxLiaRefundNotIssue_TextChanged, so changing either aggregate or the 234F amount
		/// reruns the whole additional-tax chain.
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
		/// No handler is attached, so writing net payable triggers nothing; the chain reaches tax
		/// due by calling txtITRUTax140B_TextChanged itself.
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
		/// Edits to the 140B amount rerun only the tax-due step, using net payable as it stands.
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
		/// This box and the next are read as raw text into Ack1b and Ack1b1 of the acknowledgement.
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
        /// Backing fields for the ITRU boxes above; set them through their properties so the
        /// handlers follow the control.
        /// </summary>
        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;


        /// <summary>
        /// Worked example: aggregates 10000 and 0, 234F 5000 and combo index 2 give a base of 5000
        /// and additional tax 3000. Net payable becomes 10000 + 0 + 3000 = 13000, and with 14000 in
        /// the 140B box tax due is -1000, floored to 0.
        /// </summary>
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
            // A base of zero or less, for example 234F of 12000 against aggregates of 10000, gives
            // no additional tax whatever the combo says.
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
            // Nothing above writes txtITRUTax140B, so its own TextChanged does not fire here; this
            // direct call is what carries the new net payable through to tax due.
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Val turns blank boxes into 0, so with only the first aggregate at 8000 and additional
        /// tax 2000, net payable is 10000.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is the two aggregates plus the additional tax. The 234F amount,
            // subtracted only for the rate base, is not taken off here.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Example: net payable 13000 with 12500 in txtITRUTax140B gives 500.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less the amount in txtITRUTax140B, floored at zero so an
            // overpayment never shows as a negative due.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            // The check reads the text just written back through Val, so the value shown is either
            // the difference or 0.
            if (Conversion.Val(txtITRUTaxDue.Text) < 0.0)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }


        /// <summary>
        /// The combo's SelectedIndexChanged is hooked here, and the index chosen picks the rate in
        /// the liability handler.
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

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


        /// <summary>
        /// Any change of selection, including a reset to index -1, reruns the liability chain, and
        /// index -1 gives no additional tax.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the return type reruns the liability calculation through its TextChanged
            // handler, which is called with null arguments.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

		/// <summary>
		/// Checks for a PAN, then calls WordITRV_Preview between a wait cursor and the default
		/// cursor; the value that call returns is not used.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			// A null Text also counts as empty here, the same rule as in the acknowledgement
			// handler.
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}

        /// <summary>
        /// Checks the land-sale date columns of the STCG and LTCG grids, then needs a shared folder
        /// path, builds the file name from return type, assessee number and strAY, creates the ITR
        /// folder if needed and removes any earlier file. It then generates the file and, when
        /// blnSaveinDB is set, stores it through clsSaveXMLtoDB under the ITR6 key, and finally
        /// shows Form Saved in red.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            string strPath, strprintPath;
            // Set before any check, so it stays true even when a date prompt or a blank folder
            // path ends the save early.
            blnSaveReturn = true;
            // NonEmptyColumnCount bounds the scan: with six non-empty columns, columns 4 and 5 are
            // checked.
            int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            i = 4;
            while (i <= loopTo)
            {
                // The && binds tighter than |, so the date check is Val>0 && !IsDate(purchase), OR
                // !IsDate(sale); a bad sale date in any column is flagged even when row 4 is zero
                // or blank.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0 && !Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text))
                {
                    // Saving stops only when the dialog returns Yes; any other answer moves on to
                    // the next column and the save can still go ahead.
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    {
                        return;
                    }
                }

                i += 1;
            }
            // The LTCG grid keeps its dates one row lower than STCG (rows 15 and 16, not 14 and
            // 15), and both loops start at column 4.
            int loopTo1 = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            i = 4;
            while (i <= loopTo1)
            {
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0 && !Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    {
                        return;
                    }
                }

                i += 1;
            }
            // A null or empty DBPath stops the save only after both date scans have run, so date
            // prompts can appear before this message.
            if ((TPITRMod1.DBPath ?? "") == "")
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }
            // One letter is appended per return type (R, T, D), so each type of return for the
            // same assessee and year saves to its own file.
            if ((cboReturnType.Text ?? "") == "Revised")
            {
                // Example: assessee 12, strAY 2025-26 and return type Revised give
                // DBPath\ITR\ITR-6 12 2025-26R, with no file extension; an original return has no
                // letter.
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "R");
            }
            else if ((cboReturnType.Text ?? "") == "Rectification")
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "T");
            }
            else if ((cboReturnType.Text ?? "") == "Defective Return u/s139(9)")
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY  + "D");
            }
            else
            {
                strPath = (TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY );
            }
            // The ITR folder under DBPath is created if absent, and CreateDirectory also creates
            // any missing parent folders.
            strprintPath = (TPITRMod1.DBPath + @"\ITR");
            if (!Directory.Exists(strprintPath))
            {
                Directory.CreateDirectory(strprintPath);
            }
            // Any existing file is deleted first, so the saved file holds only the current
            // generation.
            if (System.IO.File.Exists(strPath))
            {
                System.IO.File.Delete(strPath);
            }
            // A false result shows ShowErrorMessage with empty text, and the handler carries on.
            if (!GenerateJson(strPath))
                TPITRMod1.ShowErrorMessage("");

            // The database copy is made from the file written above and is attempted even when
            // generation reported an error.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB objsaveDB = new clsSaveXMLtoDB();
                objsaveDB.savefilestoDB("ITR6", strPath);
            }
            // The label reads Form Saved whatever the generation result was.
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }

	/// <summary>
	/// Reads a Form 10B JSON file and fills Sprform10b in two columns: column 5 takes the amounts
	/// from the file and column 3 takes the matching figures from this form's boxes and grids, so
	/// each of rows 0 to 29 holds the imported figure next to the form's own. Nothing is written
	/// when neither JSON shape yields form data.
	/// </summary>
	private void ImportJson10b(string FileName)
	{
		// The whole file is read as text; ReadAllText throws for a missing file, and the exception
		// leaves this method.
		string value = File.ReadAllText(FileName);
		// Both branches below either return or leave this variable set to a non-null object, so
		// the cell writes never see null.
		FORM10B23MainWithMetaDataJson.Form10B23MainJson form10B23MainJson;
		// The test is a plain substring search on the raw text, so the key anywhere in the file,
		// even inside a value, sends it down the wrapper path, where null data ends the import.
		if (value.Contains("form10bInvestmentDetails"))
		{
			new FORM10B23MainWithMetaDataJson();
			form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(value).data;
			if (form10B23MainJson == null)
			{
				return;
			}
		}
		else
		{
			new FORM10B23MainWithMetaDataJson();
			// The && tries the second shape only when the wrapper gives null data: a file whose
			// top level holds the form fields directly, with no data member, is then read as the
			// inner type. The import ends only when both shapes come back null.
			if ((object)(form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(value).data) == null && (object)(form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson.Form10B23MainJson>(value)) == null)
			{
				return;
			}
		}
		// Column 5 rows are fixed positions: row 0 takes form10bnewOtherIncomeAmount3 and rows 21
		// to 23 take form10bnewOtherIncomeAmount1, form10bnewOtherIncomeAmount2 and
		// form10bnewOtherIncomeAmount, so a change to the grid layout must move these lines with
		// it.
		Sprform10b_Sheet1.Cells[0, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount3;
		Sprform10b_Sheet1.Cells[1, 5].Value = form10B23MainJson.form10bnewIncomeAmount2;
		Sprform10b_Sheet1.Cells[2, 5].Value = form10B23MainJson.form10bnewApplPrevAmt6;
		Sprform10b_Sheet1.Cells[3, 5].Value = form10B23MainJson.form10bnewApplPrevAmt7;
		Sprform10b_Sheet1.Cells[4, 5].Value = form10B23MainJson.form10bnewApplDisAmta;
		Sprform10b_Sheet1.Cells[5, 5].Value = form10B23MainJson.form10bnewApplDisAmtb;
		Sprform10b_Sheet1.Cells[6, 5].Value = form10B23MainJson.form10bnewApplDisAmte;
		Sprform10b_Sheet1.Cells[7, 5].Value = form10B23MainJson.form10bnewApplDisAmtf;
		Sprform10b_Sheet1.Cells[8, 5].Value = form10B23MainJson.form10bnewApplDisAmtg;
		Sprform10b_Sheet1.Cells[9, 5].Value = form10B23MainJson.form10bnewApplDisAmth;
		Sprform10b_Sheet1.Cells[10, 5].Value = form10B23MainJson.form10bnewApplDisAmti;
		Sprform10b_Sheet1.Cells[11, 5].Value = form10B23MainJson.form10bnewApplDisAmtj;
		Sprform10b_Sheet1.Cells[12, 5].Value = form10B23MainJson.form10bnewApplDisAmtl;
		Sprform10b_Sheet1.Cells[13, 5].Value = form10B23MainJson.form10bnewApplDisAmtn;
		Sprform10b_Sheet1.Cells[14, 5].Value = form10B23MainJson.form10bnewApplDisAmtm;
		Sprform10b_Sheet1.Cells[15, 5].Value = form10B23MainJson.form10bnewSectionAmtRs;
		Sprform10b_Sheet1.Cells[16, 5].Value = form10B23MainJson.form10bnewSectionAmtRs1;
		Sprform10b_Sheet1.Cells[17, 5].Value = form10B23MainJson.form10bnewSectionAmtRs6;
		Sprform10b_Sheet1.Cells[18, 5].Value = form10B23MainJson.form10bnewSectionAmtRs7;
		Sprform10b_Sheet1.Cells[19, 5].Value = form10B23MainJson.form10bnewSectionAmtRs9;
		Sprform10b_Sheet1.Cells[20, 5].Value = form10B23MainJson.form10bnewSectionAmtRs10;
		Sprform10b_Sheet1.Cells[21, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount1;
		Sprform10b_Sheet1.Cells[22, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount2;
		Sprform10b_Sheet1.Cells[23, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount;
		Sprform10b_Sheet1.Cells[24, 5].Value = form10B23MainJson.form10bnewElecModetot;
		Sprform10b_Sheet1.Cells[25, 5].Value = form10B23MainJson.form10bnewElecModetotA;
		Sprform10b_Sheet1.Cells[26, 5].Value = form10B23MainJson.form10bnewElecModetotB;
		Sprform10b_Sheet1.Cells[27, 5].Value = form10B23MainJson.form10bnewElecModetotC;
		Sprform10b_Sheet1.Cells[28, 5].Value = form10B23MainJson.form10bnewElecModetotD;
		Sprform10b_Sheet1.Cells[29, 5].Value = form10B23MainJson.form10bnewElecModetotE;
		// Column 3 takes this form's figures. Text boxes pass through Val, so a blank box gives 0,
		// while grid cells are copied as raw Value through GetObjectValue, which copies boxed
		// value types, so an empty cell stays empty.
		Sprform10b_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBusinessTrustIncome.Text);
		Sprform10b_Sheet1.Cells[1, 3].Value = Conversion.Val(txtAmtExemption11C.Text);
		Sprform10b_Sheet1.Cells[2, 3].Value = Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
		Sprform10b_Sheet1.Cells[3, 3].Value = Conversion.Val(txtRepaymentOfLoan.Text);
		Sprform10b_Sheet1.Cells[4, 3].Value = Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
		Sprform10b_Sheet1.Cells[5, 3].Value = Conversion.Val(txtAmtExemption11D2017.Text);
		Sprform10b_Sheet1.Cells[6, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[14, 3].Value);
		Sprform10b_Sheet1.Cells[7, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[16, 3].Value);
		Sprform10b_Sheet1.Cells[8, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[17, 3].Value);
		// The sprSchER source rows are not in order: row 6 reads row 14, row 7 reads row 16, row 9
		// reads row 19 and row 10 reads row 18.
		Sprform10b_Sheet1.Cells[9, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[19, 3].Value);
		Sprform10b_Sheet1.Cells[10, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[18, 3].Value);
		Sprform10b_Sheet1.Cells[11, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[20, 3].Value);
		Sprform10b_Sheet1.Cells[12, 3].Value = Conversion.Val(txtAmtDeemedToBeApplied.Text);
		Sprform10b_Sheet1.Cells[13, 3].Value = Conversion.Val(txtAmtAccumulatedAmtTotal.Text);
		Sprform10b_Sheet1.Cells[14, 3].Value = Conversion.Val(txtAmtAccumulated112.Text);
		// Rows 15 and 16 read spr115BBI rows 1 and 0 in that order, and rows 17 to 19 read rows 2
		// to 4.
		Sprform10b_Sheet1.Cells[15, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[1, 1].Value);
		Sprform10b_Sheet1.Cells[16, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[0, 1].Value);
		Sprform10b_Sheet1.Cells[17, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[2, 1].Value);
		Sprform10b_Sheet1.Cells[18, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[3, 1].Value);
		Sprform10b_Sheet1.Cells[19, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[4, 1].Value);
		Sprform10b_Sheet1.Cells[20, 3].Value = Conversion.Val(txtIncomeExemptionUs11.Text);
		Sprform10b_Sheet1.Cells[21, 3].Value = Conversion.Val(txtIncExp3BUS80G.Text);
		Sprform10b_Sheet1.Cells[22, 3].Value = Conversion.Val(txtIncExp1BUS80G.Text);
		Sprform10b_Sheet1.Cells[23, 3].Value = Conversion.Val(txtIncomeChargeableUs12.Text);
		Sprform10b_Sheet1.Cells[24, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[24, 3].Value);
		Sprform10b_Sheet1.Cells[25, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[25, 3].Value);
		Sprform10b_Sheet1.Cells[26, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[26, 3].Value);
		Sprform10b_Sheet1.Cells[27, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[27, 3].Value);
		Sprform10b_Sheet1.Cells[28, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[28, 3].Value);
		Sprform10b_Sheet1.Cells[29, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[29, 3].Value);
	}

	/// <summary>
	/// Saves the ITR-7 file in the same steps as PicSave_Click, with three differences: no date
	/// checks, a stop for assessment years from 2026-27 on, and a try around everything so any
	/// exception is logged through ClsError instead of leaving the handler.
	/// </summary>
	private void PicSave_Click_1(object sender, EventArgs e)
	{
		try
		{
			blnSaveReturn = true;
			// CompareString with TextCompare false is an ordinal comparison: 2025-26 sorts before
			// 2026-27 and saves, while 2026-27 or 2027-28 calls OldITRMsg and stops, with
			// blnSaveReturn already true.
			if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
			{
				TPITRMod1.OldITRMsg();
				return;
			}
			string text;
			// CompareString counts a null DBPath as empty, so a null path is refused here too.
			if (Operators.CompareString(TPITRMod1.DBPath, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.");
				return;
			}
			if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
			{
				// Example: assessee 12 and strAY 2025-26 give DBPath\ITR\ITR-7 12 2025-26R for a
				// revised return.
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
			string text2 = TPITRMod1.DBPath + "\\ITR";
			// The Visual Basic FileSystem helpers do the same work as Directory and File in
			// PicSave_Click: create the ITR folder if needed and delete any earlier file at the
			// path.
			if (!FileSystem.DirectoryExists(text2))
			{
				FileSystem.CreateDirectory(text2);
			}
			if (FileSystem.FileExists(text))
			{
				FileSystem.DeleteFile(text);
			}
			// A false result shows ShowErrorMessage with empty text; the database copy and the
			// Data Saved label still follow.
			if (!GenerateJSon(text))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			if (TPITRMod1.blnSaveinDB)
			{
				// Stored under the ITR7 key, where PicSave_Click uses ITR6.
				new clsSaveXMLtoDB().savefilestoDB("ITR7", text);
			}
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
		/// Both save handlers set this flag to true at their start, before any check, and neither
		/// sets it back to false.
		/// </summary>
		private bool blnSaveReturn;


        /// <summary>
        /// This box shares txtT2LTCGDTAA_TextChanged with the DTAA and 20% boxes.
        /// </summary>
        internal virtual TextBox txtT2LTCG10Per
        {
            get
            {
                return _txtT2LTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG10Per is not null)
                {
                    _txtT2LTCG10Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG10Per = value;
                if (_txtT2LTCG10Per is not null)
                {
                    _txtT2LTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// This box shares txtT2LTCGDTAA_TextChanged with txtT2LTCGDTAA and txtT2LTCG10Per, not a
        /// handler named after itself.
        /// </summary>
        internal virtual TextBox txtT2LTCG20Per
        {
            get
            {
                return _txtT2LTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtT2LTCGDTAA_TextChanged;
                if (_txtT2LTCG20Per is not null)
                {
                    _txtT2LTCG20Per.TextChanged -= eventHandler;
                }

                _txtT2LTCG20Per = value;
                if (_txtT2LTCG20Per is not null)
                {
                    _txtT2LTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// This box shares txtT2STCG30Per_TextChanged with the other short-term gain boxes.
        /// </summary>
        internal virtual TextBox txtT2STCG15Per
        {
            get
            {
                return _txtT2STCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtT2STCG30Per_TextChanged;
                if (_txtT2STCG15Per is not null)
                {
                    _txtT2STCG15Per.TextChanged -= eventHandler;
                }

                _txtT2STCG15Per = value;
                if (_txtT2STCG15Per is not null)
                {
                    _txtT2STCG15Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Shares txtT3LTCGDTAA_TextChanged with the T3 DTAA and 20% boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtT3LTCG10Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCG10Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCG10Per = value;
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT3LTCG20Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCG20Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCG20Per = value;
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT3STCG15Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCG15Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCG15Per = value;
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// This is the box whose handler name is shared with txtTILTCG20Per. Both boxes subscribe
        /// to txtTILTCG10Per_TextChanged.
        /// </summary>
        internal virtual TextBox txtTILTCG10Per
        {
            get
            {
                return _txtTILTCG10Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTILTCG10Per_TextChanged;
                if (_txtTILTCG10Per is not null)
                {
                    _txtTILTCG10Per.TextChanged -= eventHandler;
                }

                _txtTILTCG10Per = value;
                if (_txtTILTCG10Per is not null)
                {
                    _txtTILTCG10Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Typing in this box runs txtTILTCG10Per_TextChanged, the same handler as txtTILTCG10Per.
        /// An edit in either box therefore triggers the same work, and renaming or splitting that
        /// handler changes both boxes.
        /// </summary>
        internal virtual TextBox txtTILTCG20Per
        {
            get
            {
                return _txtTILTCG20Per;
            }

            // Synchronized locks on the form instance for the whole setter. The unhook, the swap
            // and the rehook therefore finish together before another synchronized setter on this
            // form can run.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capture the handler once so the same delegate is removed from the old box and
                // added to the new one. Delegate removal matches on target and method, so a fresh
                // delegate for the same method also matches.
                EventHandler eventHandler = txtTILTCG10Per_TextChanged;
                // Detach from the outgoing box first. Without this, a replaced box keeps calling
                // the handler, and a box assigned twice fires the handler twice per edit.
                if (_txtTILTCG20Per is not null)
                {
                    _txtTILTCG20Per.TextChanged -= eventHandler;
                }

                // A null value leaves the field null and wires nothing. Later reads of this
                // property then return null.
                _txtTILTCG20Per = value;
                if (_txtTILTCG20Per is not null)
                {
                    _txtTILTCG20Per.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Also routed to txtTISTCG30Per_TextChanged, not to a handler of its own.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTISTCG15Per
        {
            get { return _txtTISTCG15Per; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCG15Per != null)
                {
                    _txtTISTCG15Per.TextChanged -= txtTISTCG30Per_TextChanged;
                }
                _txtTISTCG15Per = value;
                if (_txtTISTCG15Per != null)
                {
                    _txtTISTCG15Per.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// Backing fields for the T2, T3 and TI gain boxes; set them through their properties so
        /// the handlers follow the control.
        /// </summary>
        private TextBox _txtT2LTCG10Per;

        private TextBox _txtT2LTCG20Per;

        private TextBox _txtT2STCG15Per;

        private System.Windows.Forms.TextBox _txtT3LTCG10Per;

        private System.Windows.Forms.TextBox _txtT3LTCG20Per;

        private System.Windows.Forms.TextBox _txtT3STCG15Per;

        private TextBox _txtTILTCG10Per;

        private TextBox _txtTILTCG20Per;

        private System.Windows.Forms.TextBox _txtTISTCG15Per;

    }
}
