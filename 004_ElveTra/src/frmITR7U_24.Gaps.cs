/*
 * Fills, exports, saves and previews an income-tax return on one form, and keeps its schedule
 * grids easy to fill in. The form is filled from computation or from an imported JSON file. It is
 * written to JSON either at a path the user picks or at a fixed path under the shared DBPath
 * folder, and can be rendered into a Word document from a template. All of these paths read shared
 * values from TPITRMod1, such as strAY, DBPath and intAssesseeNo. The save and export handlers
 * also set blnSaveReturn before calling a JSON writer. The grid handlers add a row when the user
 * advances past the end of a sheet, and split a hyphenated combo value across two cells.
 */
using Application = System.Windows.Forms.Application;
using Interaction = Microsoft.VisualBasic.Interaction;
using System.Runtime.InteropServices;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using BriteRex.API21;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Collections.Generic;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing.Imaging;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Policy;
using System.Windows.Forms;
using System;
using mshtml;
using static BriteRex.API21.ITR7U_25MainJson;
using static ElveTra.TPITRMod1;

// Members that the files of frmITR7U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR7U_24
    {


		/// <summary>
		/// Clears the form and then refills it through FillFromDataBase, showing the wait cursor
		/// meanwhile; the label then tells the user where the data came from. The JSON import uses
		/// the same clear-then-fill order. No try block wraps these calls, so an exception from
		/// either one propagates out of the handler before the cursor and label are reset.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			Cursor = Cursors.WaitCursor;
			ClearForm();
			FillFromDataBase();
			Cursor = Cursors.Default;
			lblFillFrom.Text = "Filled From Computation";
			lblFillFrom.ForeColor = Color.Blue;
		}

		/// <summary>
		/// Exports the return to a JSON file the user chooses. The guards run in order: the
		/// assessment-year check, then the revision count read from DatabaseVersion, then the
		/// licence check for the selected return code. Only when all three pass does the save
		/// dialog appear. After the file is written and validated, the handler scans the refund
		/// bank grid for accounts already recorded against another assessee.
		/// </summary>
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			try
			{
				// CompareString with TextCompare false compares the two strings as binary text. So
				// ">= 0" means strAY sorts at or after the constant, which is year order for
				// strings of the same four-digits, hyphen, two-digits shape. In that case
				// OldITRMsg is shown and nothing is exported.
				if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
				{
					TPITRMod1.OldITRMsg();
					return;
				}
				TPITRMod1.strsql = "Select * from DatabaseVersion";
				// Val reads the leading number of the Revision text, so non-numeric text gives 0.
				// Math.Round rounds it, and the checked cast throws OverflowException for values
				// outside int range. An empty DatabaseVersion table makes Rows[0] throw instead.
				// Either exception lands in the catch below.
				int num = checked((int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())));
				// Values up to and including 10 pass. Only 11 or more shows the limit message, and
				// in that case no file is written.
				if (num > 10)
				{
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Contoso Softworks Co. - 000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
				}
				else
				{
					// CheckFreeLicense gets the return code shown in cboReturnCode. A false result
					// ends the export here, and this method shows no message of its own.
					if (!Connect.CheckFreeLicense(cboReturnCode.Text))
					{
						return;
					}
					// Cleared before the JSON writer runs; both save handlers set it true instead.
					blnSaveReturn = false;
					SaveFileDialog saveFileDialog = new SaveFileDialog();
					// The three tests short-circuit in order. The options table must have rows, an
					// XMLFolder row must exist (which makes the [0] index valid), and that row's
					// folder must exist on disk. If any test fails, the dialog opens in its
					// default folder.
					if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length != 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
					{
						saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
					}
					saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
					saveFileDialog.FilterIndex = 0;
					// The file name is built from the trimmed assessee name, an underscore, the
					// PAN text, a tag and the first four characters of strAY. The tag comes from
					// SelectedIndex: 1 gives 7UR, 2 gives 7UT, 3 gives 7UP, and any other index
					// gives 7U. For example, name " Alpha Trust ", PAN text P and index 2 give
					// "Alpha Trust_P7UT" followed by those four characters. dtAssesseeInfo must
					// already hold a row, or Rows[0] throws into the catch.
					if (cboReturnType.SelectedIndex == 1)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UR" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UT" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7UP" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						saveFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "7U" + Strings.Left(TPITRMod1.strAY, 4);
					}
					// Cancelling returns before strITRFile is touched, so the previously stored
					// path is kept.
					if (saveFileDialog.ShowDialog() == DialogResult.Cancel)
					{
						return;
					}
					// The chosen path is stored in the shared strITRFile before GenerateJSon
					// writes to it. CheckJsonForValidation(1) runs only after that write.
					TPITRMod1.strITRFile = saveFileDialog.FileName;
					GenerateJSon(saveFileDialog.FileName);
					CheckJsonForValidation(1);
					string text = "";
					short num2 = 0;
					// num2 walks rows 0 through NonEmptyRowCount - 1 of the bank grid. With no
					// non-empty rows, num3 is -1 and the loop exits on its first test.
					int num3 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
					while (true)
					{
						int num4 = num2;
						int num5 = num3;
						if (num4 > num5)
						{
							break;
						}
						checked
						{
							// Only rows whose column 3 text is exactly "Yes" are checked. The
							// binary compare means "yes" or "YES" are skipped.
							if (Operators.CompareString(sprSchBA_Sheet1.Cells[num2, 3].Text, "Yes", TextCompare: false) == 0)
							{
								// Column 2 holds the account number, trimmed. Backslashes and
								// single quotes are doubled so they are read as literal characters
								// inside the quoted SQL value. The query returns the name of an
								// assessee, other than the current one, who has a Bank row with
								// the same account number.
								string accountNumber = Strings.Trim(sprSchBA_Sheet1.Cells[num2, 2].Text).Replace("\\", "\\\\").Replace("'", "''");
								TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + accountNumber + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
								// An empty result means no other assessee uses the account. Each
								// matching row gets its own message box naming the other assessee,
								// so several boxes can appear in one export.
								text = Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString();
								if (Operators.CompareString(text, "", TextCompare: false) != 0)
								{
									text = text
									  + "#. Bank A/C entered for Refund Details is also assign to Assessee.'"
									  + text
									  + "' please check.";
									Interaction.MsgBox( text, MsgBoxStyle.Information);
								}
							}
							num2 = (short)unchecked(num2 + 1);
						}
					}
				}
			}
			catch (Exception ex)
			{
				// SetProjectError records the exception in the Visual Basic runtime's error state.
				// LogError gets this handler's label by ref, and ReportErrors follows.
				// ClearProjectError then resets that state so it does not carry over into later
				// code.
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				string functionName = "frmITR7 - PicGeneratJson";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        /// <summary>
        /// The form is cleared only after a file has been picked, so cancelling the dialog keeps
        /// the current data. After ImportFromJSon loads the file, the label changes and
        /// btnSaveToComputation becomes visible. An exception from the import skips both steps and
        /// goes to the catch.
        /// </summary>
        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                var OpenFileDialog1 = new OpenFileDialog();
                OpenFileDialog1.DefaultExt = ".json";
                OpenFileDialog1.Filter = "json File (*.json)|*.json";
                if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
                    return;
                ClearForm();
                ImportFromJSon(OpenFileDialog1.FileName);
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                this.Cursor = Cursors.Default;
                btnSaveToComputation.Visible = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string strProcName = "frmITR7 - PicImportXML_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


        /// <summary>
        /// Renders the return into Word from the template under the program folder. The document is
        /// opened, each Word* helper writes its section through one bookmark navigator, and the
        /// result is saved under ITRWord. Finally the file is either converted to PDF or opened.
        /// </summary>
        private void PicPreview_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                // An empty PAN stops the preview early, because the output file name is built from
                // txtPAN.Text.
                if (string.Compare(txtPAN.Text, "") == 0)
                {
                    MessageBox.Show("Enter PAN of the Assessee after that click here.", Application.ProductName, MessageBoxButtons.OK);
                    return;
                }

                this.Cursor = Cursors.WaitCursor;

                string word_rt = Application.StartupPath + "\\Report\\ITR7-26";

                // FormatType.Automatic lets DocIO detect the template's format from the file
                // content, since the path has no extension.
                WordDocument doc = new WordDocument(Application.StartupPath + "\\Report\\ITR7-26", Syncfusion.DocIO.FormatType.Automatic);
                BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
                // Two character formats on the same document, both 9-point Times New Roman and
                // differing only in bold. Every helper receives the bold one; only WordHP also
                // receives the plain one.
                WCharacterFormat paraFormatBold = new WCharacterFormat(doc);
                WCharacterFormat paraFormatSimple = new WCharacterFormat(doc);
                paraFormatBold.Bold = true;
                paraFormatBold.FontSize = 9f;
                paraFormatBold.FontName = "Times New Roman";
                paraFormatSimple.Bold = false;
                paraFormatSimple.FontSize = 9f;
                paraFormatSimple.FontName = "Times New Roman";

                // All thirteen helpers share the same navigator and document, passed by ref. They
                // run in this order, and the single Save below comes after the last one.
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

                // The output path is <startup folder>\ITRWord\ITR7-26-<PAN> FY <strFY>.docx.
                // Nothing here creates the ITRWord folder, so if it is missing, Save throws and
                // the catch logs it.
                doc.Save(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                // With the checkbox ticked, ConvertPDF gets the same path without ".docx".
                // Otherwise Process.Start opens the .docx with the shell's default program for
                // that extension.
                if (chkPDF.Checked)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
                }
                else
                {
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR7-26-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                }

                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR7 - PicPreview_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }



        }

        /// <summary>
        /// Saves the return as JSON at a fixed path in the shared folder rather than one the user
        /// picks. blnSaveReturn is set true before the year check, so it stays true even when the
        /// save is refused.
        /// </summary>
        private void PicSave_Click_1(object sender, EventArgs e)
        {
            try
            {
                this.blnSaveReturn = true;
                if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
                {
                    TPITRMod1.OldITRMsg();
                    return;
                }
                // An empty DBPath means no shared folder is configured, so no save path can be
                // built and the handler stops after the message.
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                string Fname;
                if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
                }
                else
                {
                    Fname = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
                }
                string Dname = TPITRMod1.DBPath + "\\ITR";
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(Dname))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(Dname);
                }
                // Any earlier file with the same name is deleted first, so the writer starts from
                // no file at that path.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(Fname))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(Fname);
                }
                // A false result from GenerateJSon shows the error message, but the flow goes on.
                // The database copy (when blnSaveinDB is set) and the "Data Saved" label still
                // follow.
                bool _blnGenerate = this.GenerateJSon(Fname);
                if (_blnGenerate == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                if (TPITRMod1.blnSaveinDB == true)
                {
                    // savefilestoDB receives the tag ITR7 and the same path that was just written.
                    clsSaveXMLtoDB objSaveXMLFiles = new clsSaveXMLtoDB();
                    objSaveXMLFiles.savefilestoDB("ITR7", Fname);
                }
                this.lblFillFrom.Text = "Data Saved";
                this.lblFillFrom.ForeColor = System.Drawing.Color.Red;
            }
            catch (Exception exc)
            {
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string op = "frmITR7 - PicSave_Click";
                ClsError.LogError(ref op);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Set true by both save handlers and false by the JSON export, each time before a JSON
        /// writer is called.
        /// </summary>
        private bool blnSaveReturn;

        internal virtual System.Windows.Forms.MaskedTextBox mskDate9A { get; set; }

        /// <summary>
        /// When the user advances forward past the end of the sheet (AdvanceNext true), one row is
        /// appended so typing can continue. Advancing backward does nothing. The checked add throws
        /// only when RowCount is already int.MaxValue.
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
        /// A combo value containing a hyphen is split at the hyphen. The trimmed part before it
        /// replaces column 0, and the trimmed part after it goes to column 1. For "12 - Land",
        /// column 0 becomes "12" and column 1 becomes "Land". With more hyphens, as in "A-B-C",
        /// column 1 gets "B" and "C" is dropped. Contains("-") guarantees at least two parts, so
        /// index 1 exists. Focus then moves to column 2.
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
		/// Repeats the split for the active row when a key goes down, whatever column is active.
		/// This way a value chosen from the keyboard is split as well. Once split, column 0 holds
		/// only the text before the first hyphen, so later key events leave the row alone.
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
		/// Same split on key up. Whichever key event runs first does the work, and the other finds
		/// no hyphen.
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
        /// Same forward-advance row append as the FAB sheet, applied to the FAC sheet.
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
        /// Same hyphen split and move to column 2 as the FAB combo.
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

        /// <summary>
        /// Row append for the FAD sheet, under the same AdvanceNext rule.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprITR2SchFAD_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

		private void sprITR2SchFAD_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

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
		/// In this sheet the combo is in column 10, so the parts go to columns 10 and 11. The
		/// active cell is not moved afterwards.
		/// </summary>
		private void sprITR2SchFAE_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
			{
				str = this.sprITR2SchFAE_Sheet1.Cells[this.sprITR2SchFAE_Sheet1.ActiveRowIndex, 10].Text;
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
		/// The split matches the other sheets, but here focus stays where it was when the combo
		/// closes.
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
        /// Here the split runs only while column 0 is the active column. The single &amp; evaluates
        /// both operands, so the cell text is read even when another column is active.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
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

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 { get; set; }

		/// <summary>
		/// Recomputes the totals on every change. First the three boxes are emptied. Then rows 0
		/// through NonEmptyRowCount - 1 are summed: column 2 into txtSchdSITotal and column 3 into
		/// txtSITAXTotal, with each running total read back from its text box through Val. Finally
		/// txtSplRateTax copies the tax total. Example: column 3 texts "100" and "250.5" give
		/// "350.5" in both tax boxes. With no non-empty rows, the two totals stay empty and
		/// txtSplRateTax becomes "0".
		/// </summary>
		private void sprIncChargebleIT3_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSchdSITotal.Text = "";
			this.txtSITAXTotal.Text = "";
			this.txtSplRateTax.Text = "";
			int lResult = 0;
			int lCount = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			for (lResult = 0; lResult <= lCount; lResult++)
			{
				// Column 2 is added from the cell's Value through the late-bound AddObject. Column
				// 3 goes through Val of the cell's Text, where text without a leading number
				// counts as 0.
				this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[lResult, 2].Value));
				this.txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text) + Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[lResult, 3].Text));
			}
			this.txtSplRateTax.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text));
		}

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }


		/// <summary>
		/// Forward-advance row append for the FA2 sheet.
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
        /// Same hyphen split as the other combos, for the FAA sheet, ending with focus on column 2.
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
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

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
        /// Controls held as auto-properties; each stays null until something assigns it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtA2TotAppliedPY { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotClosingBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotLoanBorrow { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotOpeningBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotRepayment { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAccumulate14 { get; set; }

        internal virtual TextBox txtGrossIncome { get; set; }

        internal virtual TextBox txtIncomFromOtherSources { get; set; }

        internal virtual TextBox txtSITAXTotal { get; set; }

        internal virtual TextBox txtSchdSITotal { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotAppliedPY { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotOpeningBlc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotReceivedCorpus { get; set; }


		/// <summary>
		/// A PAN is required before WordITRV_Preview runs. The wait cursor is shown only while that
		/// call runs.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if (Operators.CompareString(txtPAN.Text, "", false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
				return;
			}
			base.Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			base.Cursor = Cursors.Default;
		}

		/// <summary>
		/// A save path with its own year cutoff and ITR-6 file naming. Before any file work, it
		/// checks the STCG and LTCG land sheets for columns that carry an amount but lack valid
		/// dates, and lets the user stop the save.
		/// </summary>
		private void PicSave_Click(object sender, EventArgs e)
		{
			this.blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) >= 0)
			{
				TPITRMod1.OldITRMsg();
				return;
			}
			// Columns 4 through NonEmptyColumnCount - 1 are scanned. A column is flagged when row
			// 4 parses to more than 0 and either row 14 or row 15 is not a date; the | operator
			// evaluates both IsDate calls. A Yes answer to ShowDialogMSG ends the save. Any other
			// answer moves on to the next column, so several prompts can appear.
			int num2 = checked(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
			this.i = 4;
			while (this.i <= num2)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[4, this.i].Value)) > 0.0 && (!Information.IsDate(this.sprSTCGLand_Sheet1.Cells[14, this.i].Text) | !Information.IsDate(this.sprSTCGLand_Sheet1.Cells[15, this.i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
				{
					return;
				}
				this.i = checked(this.i + 1);
			}
			// The LTCG sheet is checked the same way, but its dates come from rows 15 and 16.
			num2 = checked(this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
			this.i = 4;
			while (this.i <= num2)
			{
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[4, this.i].Value)) > 0.0 && (!Information.IsDate(this.sprLTCGLand_Sheet1.Cells[15, this.i].Text) | !Information.IsDate(this.sprLTCGLand_Sheet1.Cells[16, this.i].Text)) && TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
				{
					return;
				}
				this.i = checked(this.i + 1);
			}
			if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
				return;
			}
			// The base name is ITR-6 <assessee number> <strAY> under <DBPath>\ITR. The suffixes
			// are R for Revised, T for Rectification, D for the defective-return entry, and none
			// otherwise.
			string text;
			if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "R";
			}
			else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "T";
			}
			else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY + "D";
			}
			else
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-6 " + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY;
			}
			// The ITR folder is created when missing, and any old file with the computed name is
			// deleted before writing.
			string text2 = TPITRMod1.DBPath + "\\ITR";
			if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(text2))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(text2);
			}
			if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(text))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(text);
			}
			// As in PicSave_Click_1, a false result only shows the error message. The database
			// copy, tagged ITR6, and the "Form Saved" label still follow.
			if (!this.GenerateJson(text))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			if (TPITRMod1.blnSaveinDB)
			{
				clsSaveXMLtoDB saveXmlToDb = new clsSaveXMLtoDB();
				saveXmlToDb.savefilestoDB("ITR6", text);
			}
			this.lblFillFrom.Text = "Form Saved";
			this.lblFillFrom.ForeColor = Color.Red;
		}
    }
}
