/*
 * Gathers the return form's preview, print and save actions and the fields and properties they
 * read. Preview opens a Word template under the startup folder, builds one bookmark navigator and
 * two character formats, and passes them in a fixed order to the section writers before it saves
 * the result and then either converts it or opens it. Printing a single grid depends on
 * TPITRMod1.activeSpread, which hover handlers such as the one for sprExmpIncomeUS1021 set. Saving
 * first checks the dates in the capital gains grids, then builds a path under TPITRMod1.DBPath
 * that depends on the return type and writes the return there through GenerateJson.
 */
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Strings = Microsoft.VisualBasic.Strings;
using Syncfusion.DocIO.DLS;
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

// Members that the files of frmITR7U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR7U_25
    {



        /// <summary>
        /// Builds the Word preview of the return. A PAN is required because it becomes part of the
        /// saved file name. Any exception is logged and reported through ClsError under a fixed
        /// procedure name and does not reach the caller.
        /// </summary>
        private void PicPreview_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                // An empty PAN stops the preview here, before any document is opened.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    MessageBox.Show("Enter PAN of the Assessee after that click here.", Application.ProductName, MessageBoxButtons.OK);
                    return;
                }

                this.Cursor = Cursors.WaitCursor;

                string word_rt = Application.StartupPath + "\\Report\\ITR7-26";

                // FormatType.Automatic makes DocIO detect the template's format from the file, so
                // the template path needs no extension.
                WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR7-26", Syncfusion.DocIO.FormatType.Automatic);
                BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
                // These two formats differ only in Bold. Both are 9 pt Times New Roman, so bold
                // and plain text in the report share one size and face.
                WCharacterFormat paraFormatBold = new WCharacterFormat(doc);
                WCharacterFormat paraFormatSimple = new WCharacterFormat(doc);
                paraFormatBold.Bold = true;
                paraFormatBold.FontSize = 9f;
                paraFormatBold.FontName = "Times New Roman";
                paraFormatSimple.Bold = false;
                paraFormatSimple.FontSize = 9f;
                paraFormatSimple.FontName = "Times New Roman";

                // Every writer gets the same navigator, bold format and document by ref, so all
                // bookmark fills land in one document that is saved once at the end.
                WordPI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordLA_ET_VC_AI_ER(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordCG_OS_OA_BP(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                Word115TD_BTI_BTII(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordBS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordI_J_K(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordEC_IE(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                // WordHP is the only writer that also receives the plain format. All the others
                // get only the bold one.
                WordHP(ref bookmarksNavigator, ref paraFormatBold, ref doc, ref paraFormatSimple);
                WordCYLA_PTI_SI(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordIT_TDS_TCS(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordVerification(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFSI_TR_SH_BA(ref bookmarksNavigator, ref paraFormatBold, ref doc);
                WordFA(ref bookmarksNavigator, ref paraFormatBold, ref doc);

                // The output name joins the PAN and TPITRMod1.strFY, so a second preview for the
                // same PAN and year overwrites the earlier .docx.
                doc.Save(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                if (chkPDF.Checked)
                {
                    // ConvertPDF is passed the saved path without the ".docx" suffix. When PDF is
                    // chosen, the Word file is not opened.
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
                }
                else
                {
                    // Process.Start on a .docx path opens it with whatever program the system has
                    // registered for that extension.
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // The VB project-error calls bracket the logging so that ClsError can read the
                // error that ProjectData has just recorded.
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR7 - PicPreview_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }



        }
        private Label _Label33;

        private Label _Label397;

        private Label _Label400;

        private Label _Label401;

        private Label _Label402;

        private Label _Label411;

        private Label _Label414;

        private Label _Label426;

        private Label _Label431;

        private Label _Label559;

        private Label _Label560;

        private Label _Label561;

        private Label _Label596;

        private Label _Label597;

        private Label _Label598;

        private Label _Label599;

        private Label _Label600;

        private Label _Label601;

        private Label _Label602;

        private Label _Label69;

        private Label _Label708;

        private Label _Label735;

        private Label _Label736;

        private Label _Label737;

        private Button _btnITRDetails;

        private Button _btnSchAI;

        private ComboBox _cbo92E;

        private ComboBox _cboBankFlag;

        private ComboBox _cboCapacity;

        private ComboBox _cboFirstReturnFlag;

        private ComboBox _cboIE2AnyIncomeTaxable;

        private GroupBox _grbITRDetails;

        private Label _lblInstruction;

        private MaskedTextBox _mskDateOfFreshReg;

        private MaskedTextBox _mskSpecifiedDateUs115TD;

        private FpSpread _sprITRDetails;

        private SheetView _sprITRDetails_Sheet1;

        private FpSpread _sprSchITR2FA2;

        private SheetView _sprSchITR2FA2_Sheet1;

        private SheetView _sprSchITR2FA3_Sheet1;

        private TextBox _txtAccretedIncomeSection115TD;

        private TextBox _txtAddIncIntstPayb;

        private TextBox _txtAddIncPay115TDMarginalRate;

        private TextBox _txtFMVAsstAcqPeriodFromDateCrtn;

        private TextBox _txtFMVAsstAcqrdRfrdSec101;

        private TextBox _txtFMVAsstTrnfsrdSec115TD2;

        private TextBox _txtFMVTotTrustInst;

        private TextBox _txtFMVTotal;

        private TextBox _txtITRDetails;

        private TextBox _txtInterestPayable115TE;

        private TextBox _txtLessTotLiaTrustInst;

        private TextBox _txtLiabilityRespectofAsset4Above;

        private TextBox _txtNetPaybleRefble;

        private TextBox _txtNetTaxPyblOn115TDInc;

        private TextBox _txtNetValAsst;

        private TextBox _txtPassThroughIncome;

        private TextBox _txtSchAINetConsdrnTrnsfrCapAsst;

        private TextBox _txtSchKPartE3;

        private TextBox _txtTaxIntstPaid;

        private bool blnMMR;
        bool blnPartBTIB2;
        private int j;

		/// <summary>
		/// Prints the grid the user last pointed at, with a header carrying the assessee name, the
		/// assessment year and the active control's Tag. Grids whose name does not match a case
		/// print nothing.
		/// </summary>
		private void mnuPreview_Click(object sender, EventArgs e)
		{
			string text = null;
			// activeSpread stays null until a hover handler sets it, so the user is asked to touch
			// a sheet first.
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click On sheet after that Click here.");
				return;
			}
			// The header is built with late-bound AddObject because ActiveControl.Tag is an
			// object. The "/n" pieces are part of the printed header text.
			string text2 = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", this.ActiveControl.Tag), "/n"));
			string name = TPITRMod1.activeSpread.Name;
			switch (name)
			{
				case "sprAmtAccumulatedDetail":
					// Row-style grids print only when their sheet has at least one non-empty row,
					// and they print with no footer because text is still null.
					if (this.sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartB":
					if (this.sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartC":
					if (this.sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartD":
					if (this.sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchKPartE":
					if (this.sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLAuthorName":
					if (this.sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLNamePY":
					if (this.sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLContribution":
					if (this.sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchLRelativesName":
					if (this.sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprHouseProperty":
					// Totalled grids print only when the matching textbox parses above zero.
					// Conversion.Val reads the leading number, so "0" or an empty box gives 0.0
					// and nothing prints. The footer then carries that textbox's text as the
					// total.
					if (Conversion.Val(this.txtHousePropIncome.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal: " + this.txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprOSOther":
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(this.txtTotalSATax.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalSATax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTDS16":
					if (Conversion.Val(this.txtTotalTDS16.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTDS16A":
					if (Conversion.Val(this.txtTDS16A.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTDS26QB":
					if (Conversion.Val(this.txtSellerTDS.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTCS":
					if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
					{
						text = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchBA":
					if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchdFSI":
					if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAC":
					if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAD":
					if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAE":
					if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAF":
					if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAG":
					if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprSchITR2FAA":
					if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2SchFAB":
					if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprITR2CoOwnerProp":
					if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprTenantDetails":
					if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAuditSec":
					if (this.sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprBusinessActivity":
					if (this.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprAuditDetails":
					if (this.sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
				case "sprOtherDetailB1":
					if (this.sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, text2, text);
					}
					break;
			}
		}
		/// <summary>
		/// These auto-properties hold no control until something assigns them. Until then they are
		/// null, so code that reads them before assignment gets null.
		/// </summary>
		internal virtual SheetView sprDtlsEquityShareEndPrvYr_Sheet1 { get; set; }
		internal virtual SheetView sprDtlsSHEndPreviousYearUC_Sheet1 { get; set; }
        internal virtual FpSpread sprFirm { get; set; }
		internal virtual SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchduleIE3_Sheet1 { get; set; }
        internal virtual SheetView sprSchduleIE4_Sheet1 { get; set; }
        internal virtual FpSpread sprUnlisted { get; set; }
        internal virtual TextBox txtAccmltnOfInc { get; set; }
        internal virtual TextBox txtAppIncTwrdsObjInstn { get; set; }
        internal virtual TextBox txtArrearRent25B { get; set; }
        internal virtual TextBox txtIE2AccmltnOfInc { get; set; }
        internal virtual TextBox txtIE2AppIncTwrdsObjInstn { get; set; }
        internal virtual TextBox txtIE2IncomeFromBP { get; set; }
        internal virtual TextBox txtIE2IncomeFromCG { get; set; }
        internal virtual TextBox txtIE2IncomeFromHP { get; set; }
        internal virtual TextBox txtIE2IncomeFromOS { get; set; }
        internal virtual TextBox txtIE2TotRcptVoluntaryContr { get; set; }
        internal virtual TextBox txtTotRcptVoluntaryContr { get; set; }

        /// <summary>
        /// Requires a PAN, then runs WordITRV_Preview with the wait cursor shown for the whole
        /// call.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            Cursor = Cursors.Default;
        }

        private void PicSave_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            // blnSaveReturn is set before any check, so it stays true even when the save stops
            // early below.
            blnSaveReturn = true;

            // Ordinal string comparison of the assessment year. For example, "2025-26" sorts below
            // "2026-27" and continues, while "2026-27" or any later year shows OldITRMsg and saves
            // nothing.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            { TPITRMod1.OldITRMsg();
                return;
            }

            // Scans the short-term land grid from column 4 up to NonEmptyColumnCount - 1. With 6
            // non-empty columns, columns 4 and 5 are checked. With 4 or fewer columns the loop
            // does not run.
            var loopTo = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= loopTo; i++)
            {
                // A column is flagged only when row 4 holds a positive amount and either row 14 or
                // row 15 is not a date. The single | evaluates both IsDate checks. The dialog is
                // shown only for flagged columns, and only a Yes answer cancels the save. Any
                // other answer moves on to the next column.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    return;
            }

            var loopTo1 = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= loopTo1; i++)
            {
                // Same rule as the short-term grid, but the long-term grid keeps its two dates in
                // rows 15 and 16.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                    return;
            }

            // An empty DBPath stops the save because every output path below is built on it.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            string path;
            // The return type picks a one-letter suffix on the assessee number and year: Revised
            // adds R, Rectification adds T, and Defective Return u/s139(9) adds D. Any other type,
            // including an empty combo, uses no suffix.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            else
                path = TPITRMod1.DBPath + @"\ITR\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            string folder = TPITRMod1.DBPath + @"\ITR";
            // The ITR folder is created on demand, so a fresh shared folder needs no setup before
            // the first save.
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(folder))
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(folder);
            // Any earlier file at the same path is deleted before GenerateJson is called, so
            // GenerateJson starts with no file at that path.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(path))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(path);
            // A false result only shows ShowErrorMessage. The database copy and the "Form Saved"
            // label below still run whatever GenerateJson returned.
            if (!GenerateJson(path))
                TPITRMod1.ShowErrorMessage("");
            // When blnSaveinDB is set, the file at path is also passed to clsSaveXMLtoDB under the
            // key "ITR6".
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB objxml = new clsSaveXMLtoDB();
                objxml.savefilestoDB("ITR6", path);
            }

            // The red "Form Saved" label is the only on-screen confirmation that the save path was
            // completed.
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }

        private void sprExmpIncomeUS1021_MouseHover(object sender, EventArgs e)
        {
            // Hovering makes this grid the target of mnuPreview_Click. The last grid hovered stays
            // the target until another hover handler replaces it.
            TPITRMod1.activeSpread = sprExmpIncomeUS1021;
        }
        private void sprOtherAudit_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance appends a row, so moving on past the end keeps adding entry
            // rows. A backward advance leaves RowCount unchanged.
            if (e.AdvanceNext)
            {
                this.sprOtherAudit_Sheet1.RowCount++;
            }
        }
    }
}
