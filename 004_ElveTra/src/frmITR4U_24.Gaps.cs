/*
 * Runs the ITR-4 form's actions: filling the form from computation data, importing a JSON return,
 * generating a JSON return file and then warning about doubtful entries, saving the return under
 * the shared data folder (and optionally to the database), and the previews. Each fill path clears
 * the form first and then writes a short note in lblFillFrom saying where the data came from. Most
 * of these paths share static state in TPITRMod1: the SQL text, the chosen file path, the
 * assessment-year string, the data folder, the assessee number and the options table. The control
 * properties wrap private fields, and their setters move event handlers from the old control to
 * the new one, so the recalculation handlers stay attached to whichever control is assigned.
 */
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.CodeDom.Compiler;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;

// Members that the files of frmITR4U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR4U_24
    {


		/// <summary>
		/// Refills the form from the computation data. ClearForm runs first so no value from an
		/// earlier fill or import is left mixed in. The two regime combos are locked before the
		/// fill, so the regime that the computation data sets cannot be changed on this form
		/// afterwards.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				// The wait cursor goes back to the default only after FillfromDataBase returns
				// normally. The catch block does not reset it.
				Cursor = Cursors.WaitCursor;
				// Clearing must come before FillfromDataBase; doing it the other way round would
				// wipe out the values that were just loaded.
				ClearForm();

				// Once filled from computation, the new-regime choice and the opt-out choice can
				// no longer be edited on this form.
				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;

				FillfromDataBase();
				Cursor = Cursors.Default;


				// lblFillFrom is the only visible record of where the current data came from.
				// Computation fills show in violet, JSON imports in blue, and a completed save in
				// red.
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}

			catch (Exception _ex)
			{
				// Error path used by every handler in this file that has a try block. The
				// exception is recorded in the VB project-error state, ClsError logs it under the
				// procedure label and reports it, and the error state is cleared, so the click
				// never ends with an unhandled exception.
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;

				// This label is the text that ClsError.LogError receives by reference to name
				// where the error happened.
				string strProcName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Builds the JSON return file in two gates and then a save dialog. First a database
		/// revision counter must not be above 10. Then Connect.CheckFreeLicense must accept the
		/// return code. After that, a save dialog picks the path, GenerateJson writes the file,
		/// CheckJsonFileForValidation(1) runs on it, and a set of consistency checks on the form's
		/// totals gathers warnings into one message box. There is no try block, so any exception
		/// here, such as reading an empty dtAssesseeInfo, goes up to the caller.
		/// </summary>
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			// TPITRMod1.strsql is shared static state. Connect.Getsqlvalue runs whatever text it
			// holds, so it must be set right before the call.
			TPITRMod1.strsql = "Select Revision from DatabaseVersion";
			// Conversion.Val turns the returned value into a number, and text that is not numeric
			// gives 0. For example, a revision of "11" gives 11 > 10, so the message box shows and
			// the method returns. A revision of "10" passes on to the license check.
			if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
			{
				MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License" + " Version Contact Example Vendor - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
				return;
			}

			// If CheckFreeLicense returns false, the method ends here without showing anything. No
			// dialog opens and no file is written.
			if (Connect.CheckFreeLicense(cboReturnCode.Text))
			{
				// blnSave is cleared at the start of each generation. Nothing else in this method
				// reads it.
				blnSave = false;
				SaveFileDialog SaveFileDialog1 = new SaveFileDialog();
				// Three nested guards come before the stored folder is used: the options table
				// must have rows, one row must have KeyName 'XMLFolder', and that folder must
				// exist on disk. If any guard fails, the dialog keeps its own default starting
				// folder.
				if (TPITRMod1.dtOption.Rows.Count > 0)
				{
					if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
					{
						// The same Select query is run twice, once to test the folder and once to
						// read it. Only the first matching row's KeyValue is used.
						if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
						{
							SaveFileDialog1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
						}
					}
				}

				// Two filter entries are offered, .json files and all files. Because the second
				// entry allows any extension, the user can pick a path that does not end in .json.
				SaveFileDialog1.Filter = "Json files (*.json)|*.json|All files (*.*)|*.*";
				SaveFileDialog1.FilterIndex = 0;
				// ERI mode uses a fixed name pattern: PAN, "_ITR-4_", the first four characters of
				// TPITRMod1.strAY, and then "_N_0001". Strings.Left returns the whole string when
				// it has fewer than four characters. In ERI mode the assessee's name is not used.
				if (chkERI.Checked)
				{
					SaveFileDialog1.FileName = txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
				}
				else
				{
					// Outside ERI mode, the name is the trimmed AssesseeName from row 0 of
					// dtAssesseeInfo, then "_", the PAN and "_ITR-4_". Return-type index 1 adds
					// "R", index 2 adds "T" and index 3 adds "C" before the four-character year.
					// Every other index, including -1 when nothing is selected, adds no letter.
					if (cboReturnType.SelectedIndex == 1)
					{
						SaveFileDialog1.FileName = Strings.Trim( dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_R" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_T" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_C" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						// The name built here has no letter before the year.
						SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4);
					}
				}

				// Any result other than Cancel goes ahead. If the dialog is cancelled, the method
				// ends with nothing written and no warnings shown.
				if (SaveFileDialog1.ShowDialog() != DialogResult.Cancel)
				{
					// The chosen path is stored in shared static state, TPITRMod1.strITRFile,
					// which is what is passed to GenerateJson.
					TPITRMod1.strITRFile = SaveFileDialog1.FileName;
					// Any existing file at the chosen path is deleted first, so GenerateJson
					// always starts from no file rather than adding to an old one. The dialog may
					// already have asked whether to overwrite.
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
					{
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
					}
					// Validation runs only after generation has written the file. The results of
					// both calls are discarded here, so the warnings below are shown even if
					// generation reported a failure.
					GenerateJson(TPITRMod1.strITRFile);
					CheckJsonFileForValidation(1);

					// Each check below that matches adds one line to strMessage, and all of them
					// are shown together at the end. Most lines end in "\r\n", so every warning
					// appears on its own line.
					string strMessage = "";
					// The test is on total income, strictly above 5000000. For example, 5000001
					// adds the warning and 5000000 does not.
					if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
					{
						strMessage = Conversions.ToString(strMessage + "If Total Income is greater than 50 Lakhs, then fill ITR-3/5.\r\n");
					}

					// The 234F check uses a gross-income threshold of 300000 when blnNewTaxRegime
					// is set and 250000 otherwise. In both cases the warning needs all of these:
					// an "Original" return, a return code starting with "12-", gross income (with
					// LTCG 112A) above the threshold, and a 234F fee of zero. For example, with
					// the old regime, gross income 280000 and no fee, the warning is added.
					if (blnNewTaxRegime)
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 300000.0 && Conversion.Val(txtInterest234F.Text) == 0.0)
						{
							strMessage = Conversions.ToString(strMessage + "Return Filed after due date and Fee u/s 234F is not paid.\r\n");
						}
					}
					else if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 250000.0 && Conversion.Val(txtInterest234F.Text) == 0.0)
					{
						strMessage = Conversions.ToString(strMessage + "Return Filed after due date and Fee u/s 234F is not paid.\r\n");
					}

					// The non-short-circuit & evaluates all three comparisons. The warning applies
					// only when both Aadhaar fields are empty and the status is exactly
					// "Individual". CompareString with false compares the text exactly, case
					// included.
					if (Operators.CompareString(txtAadharId.Text, "", false) == 0 & Operators.CompareString(txtAadharNo.Text, "", false) == 0 & Operators.CompareString(cboStatus.Text, "Individual", false) == 0)
					{
						strMessage = Conversions.ToString(strMessage + "Part A Personal Information  -- Aadhaar Enrolment Id or Aadhar No. not entered.\r\n");
					}

					// These two sums gather the gross amounts from the "TDS on other than salary"
					// grid, split by the income head written in column 6 of each row.
					double dblTDSBusiness = 0.0;
					double dblTDSOther = 0.0;

					// The loop runs from row 0 to NonEmptyRowCount - 1. With no rows the bound is
					// -1 and the body never runs. The bound is converted to short, so a count
					// beyond the short range would make Conversions.ToShort throw.
					var loopTo1 = Conversions.ToShort((sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
					for (short i = 0; i <= loopTo1; i = Conversions.ToShort(i + 1))
					{
						// Column 6 must match "from Business / Profession" or "from Other Sources"
						// exactly, case and spacing included. Rows with any other text in column 6
						// are left out of both sums. Column 5 gives the gross amount.
						if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text,"from Business / Profession", false) == 0)
						{
							dblTDSBusiness = dblTDSBusiness + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value);
						}
						else if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Other Sources", false) == 0)
						{
							dblTDSOther = dblTDSOther + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value);
						}
					}

					// The business TDS gross total is compared with the sum of four receipt
					// fields: account, other, 44ADA and heavy-vehicle income. For example, TDS of
					// 120000 against receipts of 60000 + 20000 + 0 + 30000 = 110000 adds the
					// warning. The message tells the user to ignore it for deemed 44AE income.
					if (dblTDSBusiness > Conversion.Val(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTO44ADA.Text) + Conversion.Val(txtPIncFrmHVehicles.Text)))
					{
						strMessage = Conversions.ToString(strMessage + "Gross Amount in TDS on Business Income is more than Gross Receipt from Business Income. In case of deemed income 44AE skip this Message.\r\n");
					}

					// The other-sources TDS gross total must not be more than the income from
					// other sources. For example, 15000 of TDS against 10000 of income adds the
					// warning.
					if (dblTDSOther > Conversion.Val(txtOtherIncom.Text))
					{
						strMessage = Conversions.ToString(strMessage + "Gross Amount in TDS on Other Sources should be not more than Gross Income from Other Sources.\r\n");
					}

					// This warning is added only when total capital and total assets in the
					// financial particulars are both zero. If either is non-zero, it is not added.
					if (Conversion.Val(txtFinTotCapi.Text) == 0.0 & Conversion.Val(txtFinTotAsset.Text) == 0.0)
					{
						strMessage = Conversions.ToString(strMessage + "Financial Particulars of the Business in Business Details is entered Zero (0).");
					}

					// This check tests for a return code starting with "12" together with the
					// new-regime choice "No". Operators.ConcatenateObject returns an object, which
					// Conversions.ToString turns back into text.
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strMessage = Conversions.ToString(Operators.ConcatenateObject(strMessage, "#.Old Tax Regime not applicable if Return filing after due date."));
					}

					// The message box shows only when at least one check added text. A clean
					// return ends silently after generation.
					if (Operators.CompareString(strMessage, "", false) != 0)
					{
						Interaction.MsgBox(strMessage,MsgBoxStyle.OkOnly);
					}
				}
			}
		}

		/// <summary>
		/// Loads a JSON return into the form. If the user cancels the file dialog, the method
		/// returns before ClearForm, so the current entries stay as they are. Otherwise the form is
		/// cleared, ImportJSon fills it from the chosen file, and the save-to-computation button
		/// becomes visible so the imported data can be sent back.
		/// </summary>
		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
				OpenFileDialog1.DefaultExt = ".json";
				OpenFileDialog1.Filter = "Json File (*.json)|*.json";
				// The filter offers only *.json, and returning on Cancel means nothing on the form
				// is touched.
				if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
					return;
				// The form is cleared before import so that fields missing from the JSON do not
				// keep older values.
				ClearForm();
				ImportJSon(OpenFileDialog1.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				// btnSaveToComputation is made visible only after ImportJSon returns without an
				// exception. If the import throws, the catch block runs and the button's
				// visibility is left as it was.
				btnSaveToComputation.Visible = true;
			}
			catch (Exception _ex)
			{
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;
				string strProcName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        /// <summary>
        /// Saves the current return as a file under "&lt;DBPath&gt;\ITR" and, if
        /// TPITRMod1.blnSaveinDB is set, also stores that file through clsSaveXMLtoDB.
        /// blnSaveReturn is true while the save runs and is set back to false only at the end of a
        /// run that does not throw.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                // The flag is raised before any other step, including the DBPath check. The early
                // return on an empty DBPath leaves it set to true.
                this.blnSaveReturn = true;
                // An empty shared-folder setting stops the save with a message, before any
                // directory or file is touched.
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                    return;
                }
                string strFileToSave;
                // The file name is "ITR-4S", then the assessee number, then TPITRMod1.strAY, with
                // a suffix chosen by return type: "R" for Revised, "I" for Rectification, "D" for
                // Defective Return u/s139(9), and none for any other text. For example, assessee 7
                // with a Revised return gives "<DBPath>\ITR\ITR-4S 7 <strAY>R". The type text must
                // match these strings exactly.
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"R";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"I";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"D";
                }
                else
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY;
                }
                // The ITR subfolder is created if it is missing, so the first save on a new shared
                // folder does not fail.
                string itrDirecoty = TPITRMod1.DBPath + @"\ITR";
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(itrDirecoty))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(itrDirecoty);
                }
                // Any earlier file for the same assessee, year and return type is deleted first,
                // so each save replaces it completely.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileToSave))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileToSave);
                }
                // GenerateJson's result is converted to a boolean, and false shows
                // TPITRMod1.ShowErrorMessage with empty text. The steps after this still run after
                // a false result: the database copy and the "Form Saved" label.
                if (Conversions.ToBoolean(GenerateJson(strFileToSave)) == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // The database copy is made from the file that was just written, stored under the
                // key "ITR4".
                if (TPITRMod1.blnSaveinDB)
                {
                    var objSaveXML = new clsSaveXMLtoDB();
                    objSaveXML.savefilestoDB("ITR4", strFileToSave);
                }
                // The red "Form Saved" label replaces whatever source note the last fill or import
                // had written.
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = System.Drawing.Color.Red;
                this.blnSaveReturn = false;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

    /// <summary>
    /// Wraps _TabControl1 and keeps its DrawItem event attached to TabControl1_DrawItem1. A new
    /// delegate is built on every set, and removing it still detaches the earlier subscription
    /// because delegates with the same target and method are equal. Setting null detaches the
    /// handler and attaches nothing.
    /// </summary>
    internal TabControl TabControl1
    {
        get
        {
            return _TabControl1;
        }

        set
        {
            DrawItemEventHandler __TabControl1_DrawItem = new DrawItemEventHandler(TabControl1_DrawItem1);
            if (_TabControl1 != null)
            {
                _TabControl1.DrawItem -= __TabControl1_DrawItem;
            }

            _TabControl1 = value;
            if (_TabControl1 != null)
            {
                _TabControl1.DrawItem += __TabControl1_DrawItem;
            }
        }
    }
        /// <summary>
        /// Private control fields with no property in this file. Reading them does not attach any
        /// event handler.
        /// </summary>
        private CheckBox _ChkuploadITR;

        private Label _Label1;

        private Label _Label101;

        private Label _Label102;

        private Label _Label103;

        private Label _Label104;

        private Label _Label105;

        private Label _Label106;

        private Label _Label108;

        private Label _Label109;

        private Label _Label111;

        private Label _Label112;

        private Label _Label118;

        private Label _Label123;

        private Label _Label128;

        private Label _Label130;

        private Label _Label131;

        private Label _Label132;

        private Label _Label133;

        private Label _Label136;

        private Label _Label137;

        private Label _Label138;

        private Label _Label139;

        private Label _Label140;

        private Label _Label141;

        private Label _Label142;

        private Label _Label143;

        private Label _Label144;

        private Label _Label145;

        private Label _Label146;

        private Label _Label147;

        private Label _Label148;

        private Label _Label15;

        private Label _Label150;

        private Label _Label151;

        private Label _Label152;

        private Label _Label153;

        private Label _Label154;

        private Label _Label155;

        private Label _Label156;

        private Label _Label157;

        private Label _Label173;

        private Label _Label174;

        private Label _Label183;

        private Label _Label184;

        private Label _Label185;

        private Label _Label186;

        private Label _Label187;

        private Label _Label188;

        private Label _Label189;

        private Label _Label190;

        private Label _Label191;

        private Label _Label192;

        private Label _Label193;

        private Label _Label194;

        private Label _Label195;

        private Label _Label196;

        private Label _Label197;

        private Label _Label198;

        private Label _Label199;

        private Label _Label200;

        private Label _Label201;

        private Label _Label202;

        private Label _Label203;

        private Label _Label204;

        private Label _Label205;

        private Label _Label206;

        private Label _Label207;

        private Label _Label208;

        private Label _Label209;

        private Label _Label210;

        private Label _Label211;

        private Label _Label212;

        private Label _Label213;

        private Label _Label214;

        private Label _Label215;

        private Label _Label216;

        private Label _Label217;

        private Label _Label218;

        private Label _Label219;

        private Label _Label220;

        private Label _Label221;

        private Label _Label222;

        private Label _Label223;

        private Label _Label224;

        private Label _Label225;

        private Label _Label226;

        private Label _Label227;

        private Label _Label228;

        private Label _Label229;

        private Label _Label230;

        private Label _Label231;

        private Label _Label232;

        private Label _Label233;

        private Label _Label234;

        private Label _Label235;

        private Label _Label236;

        private Label _Label279;

        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private Label _Label283;

        private Label _Label284;

        private Label _Label285;

        private Label _Label286;

        private Label _Label287;

        private Label _Label289;

        private Label _Label29;

        private Label _Label30;

        private System.Windows.Forms.Label _Label33;

        private System.Windows.Forms.Label _Label37;

        private System.Windows.Forms.Label _Label38;

        private System.Windows.Forms.Label _Label39;

        private System.Windows.Forms.Label _Label40;

        private System.Windows.Forms.Label _Label41;

        private System.Windows.Forms.Label _Label42;

        private System.Windows.Forms.Label _Label43;

        private System.Windows.Forms.Label _Label44;

        private Label _Label45;

        private Label _Label46;

        private Label _Label466;

        private Label _Label473;

        private Label _Label474;

        private System.Windows.Forms.Label _Label48;

        private Label _Label480;

        private System.Windows.Forms.Label _Label51;

        private System.Windows.Forms.Label _Label52;

        private System.Windows.Forms.Label _Label53;

        private System.Windows.Forms.Label _Label54;

        private Label _Label543;

        private Label _Label544;

        private Label _Label545;

        private System.Windows.Forms.Label _Label55;

        private System.Windows.Forms.Label _Label56;

        private System.Windows.Forms.Label _Label58;

        private Label _Label67;

        private Label _Label68;

        private Label _Label69;

        private System.Windows.Forms.Label _Label71;

        private System.Windows.Forms.Label _Label72;

        private System.Windows.Forms.Label _Label73;

        private System.Windows.Forms.Label _Label75;

        private System.Windows.Forms.Label _Label76;

        private System.Windows.Forms.Label _Label77;

        private System.Windows.Forms.Label _Label78;

        private Label _Label80;

        private System.Windows.Forms.Label _Label84;

        private Label _Label87;

        private System.Windows.Forms.Label _Label88;

        private System.Windows.Forms.Label _Label90;

        private Label _Label92;

        private Label _Label96;

        private System.Windows.Forms.Label _Label99;

        private TabPage _TabPage10;

        private TabPage _TabPage11;

        private TabPage _TabPage12;

        private TabPage _TabPage9;

        private Button _btnBussMaster;

        private Button _btnSaveToComputation;

        private ComboBox _cboCapacity;

        private ComboBox _cboITRDueDate;

        private ComboBox _cboITRUAssyr;

        private ComboBox _cboITRUField139;

        private ComboBox _cboITRUITRType;

        private ComboBox _cboITRUTaxReturn;

        private ComboBox _cboITRUTaxcredit;

        private ComboBox _cboITRUfill139;

        private ComboBox _cboITRUpdatingInc;

        private ComboBox _cboNewTaxRegime;

        private ComboBox _cboOutNewTax;

        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private Label _lblDITLogin;

        private Label _lblITR4;

        private MaskedTextBox _mskDate148;

        private MaskedTextBox _mskForm10IEADate;

        private System.Windows.Forms.MaskedTextBox _mskFormDate;

        private MaskedTextBox _mskITRUDate;

        private MaskedTextBox _mskITRUpan;

        private PictureBox _piclocknewregime;

        private FarPoint.Win.Spread.FpSpread _spr44ADBuss;

        private FarPoint.Win.Spread.FpSpread _spr80DD;

        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80U;

        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        private FpSpread _sprExemptIncome;

        private SheetView _sprExemptIncome_Sheet1;

        private FpSpread _sprGST;

        private SheetView _sprGST_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprNatureOfBusiness;

        private FarPoint.Win.Spread.SheetView _sprNatureOfBusiness_Sheet1;

        private FpSpread _sprTDS26QC;

        private SheetView _sprTDS26QC_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprTaxPayment_Sheet1;

        private TextBox _txt44ADA;

        private TextBox _txt80GGCCash;

        private TextBox _txt80GGCOther;

        private TextBox _txt80GGCTotal;

        private TextBox _txt80GGCeligibleamt;

        private TextBox _txtAadharId;

        private System.Windows.Forms.TextBox _txtAdvTaxPaid;

        private System.Windows.Forms.TextBox _txtBalanceTaxPayable;

        private System.Windows.Forms.TextBox _txtBusinessIncome;

        private TextBox _txtDINNo;

        private System.Windows.Forms.TextBox _txtEducationCess;

        private TextBox _txtExemptOth;

        private System.Windows.Forms.TextBox _txtFatherName;

        private TextBox _txtFinAdvance;

        private TextBox _txtFinBankBalance;

        private TextBox _txtFinCash;

        private TextBox _txtFinDebtors;

        private TextBox _txtFinFixed;

        private TextBox _txtFinInventory;

        private TextBox _txtFinLia;

        private TextBox _txtFinLoans;

        private TextBox _txtFinOtherAsset;

        private TextBox _txtFinPartner;

        private TextBox _txtFinSecured;

        private TextBox _txtFinSundryCre;

        private TextBox _txtFinTotAsset;

        private TextBox _txtFinTotCapi;

        private TextBox _txtFinUnsecured;

        private TextBox _txtForm10IEAAckNo;

        private System.Windows.Forms.TextBox _txtFormPlace;

        private System.Windows.Forms.TextBox _txtFullName;

        private TextBox _txtGSTTot;

        private TextBox _txtGTO44AD;

        private TextBox _txtGTO44ADA;

        private TextBox _txtGTO44ADACash;

        private TextBox _txtGTO44ADAOther;

        private TextBox _txtGTO44ADAaccount;

        private TextBox _txtGTO6Per;

        private TextBox _txtGTO8Per;

        private TextBox _txtGTOCash;

        private System.Windows.Forms.TextBox _txtGTOaccount;

        private System.Windows.Forms.TextBox _txtGTOother;

        private TextBox _txtHP30;

        private TextBox _txtHPAnnu;

        private TextBox _txtHPMuncipal;

        private TextBox _txtHPRent;

        private TextBox _txtHpInterest;

        private TextBox _txtITRU140B;

        private TextBox _txtITRU140B2;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAdhaarId;

        private TextBox _txtITRUAdhaarNo;

        private TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUAmtPayable;

        private TextBox _txtITRUAmtPayableonLastValidRet;

        private TextBox _txtITRUAmtRefundable;

        private TextBox _txtITRUAssesseeName;

        private TextBox _txtITRUBP;

        private TextBox _txtITRUCG;

        private TextBox _txtITRUHP;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUOS;

        private TextBox _txtITRURefundClaimed;

        private TextBox _txtITRURefundIssue;

        private TextBox _txtITRURegularSA;

        private TextBox _txtITRURelifamt;

        private TextBox _txtITRUSal;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotHead;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;

        private TextBox _txtIncreliefus89AOS;

        private System.Windows.Forms.TextBox _txtInterest234A;

        private System.Windows.Forms.TextBox _txtInterest234B;

        private System.Windows.Forms.TextBox _txtInterest234C;

        private TextBox _txtInterest234F;

        private TextBox _txtMobCon;

        private TextBox _txtMobCon1;

        private System.Windows.Forms.TextBox _txtNameOfTRP;

        private System.Windows.Forms.TextBox _txtPIncFrmHVehicles;

        private System.Windows.Forms.TextBox _txtRefund;

        private System.Windows.Forms.TextBox _txtRelief89;

        private System.Windows.Forms.TextBox _txtSATaxPaid;

        private TextBox _txtSal;

        private TextBox _txtSal16iaDed;

        private TextBox _txtSal16iiDed;

        private TextBox _txtSal16iiiDed;

        private TextBox _txtSalAllow;

        private TextBox _txtSalLieu;

        private TextBox _txtSalNet;

        private TextBox _txtSalPer;

        private TextBox _txtTDS26QC;

        private System.Windows.Forms.TextBox _txtTDSPaid;

        private System.Windows.Forms.TextBox _txtTRPAmount;

        private System.Windows.Forms.TextBox _txtTRPIDNo;

        private System.Windows.Forms.TextBox _txtTaxPayable;

        private System.Windows.Forms.TextBox _txtTaxPayableIncome;

        private System.Windows.Forms.TextBox _txtTaxPlusSCEduCess;

        private System.Windows.Forms.TextBox _txtTotIntrstPayable;

        private TextBox _txtTotTxplsIntrst;

        private TextBox _txtTotal44AD;

        private TextBox _txtTotalBP;

        private System.Windows.Forms.TextBox _txtTotalTaxPaid;

        private System.Windows.Forms.TextBox _txtVerificationPAN;

        private TextBox _txtZipCode;

        /// <summary>
        /// blnLoadFormITR and blnNonAck are declared here but are not read or written in this file.
        /// </summary>
        private bool blnLoadFormITR;
        /// <summary>
        /// Decides which gross-income threshold, 300000 or 250000, the 234F warning in
        /// PicGenerateJson_Click uses.
        /// </summary>
        private bool blnNewTaxRegime;
        private bool blnNonAck;
        /// <summary>
        /// PicSave_Click sets this to true for the length of a save and back to false at the end.
        /// Other code can read it to tell that a save is running.
        /// </summary>
        private bool blnSaveReturn;

    /// <summary>
    /// These combo, masked-box and text properties with no event wiring just read and write their
    /// backing fields. Assigning a new control wires nothing.
    /// </summary>
    internal ComboBox cboCountry
    {
        get
        {
            return _cboCountry;
        }

        set
        {
            _cboCountry = value;
        }
    }

    internal ComboBox cboReturnCode
    {
        get
        {
            return _cboReturnCode;
        }

        set
        {
            _cboReturnCode = value;
        }
    }

    internal ComboBox cboReturnType
    {
        get
        {
            return _cboReturnType;
        }

        set
        {
            _cboReturnType = value;
        }
    }

    internal ComboBox cboState
    {
        get
        {
            return _cboState;
        }

        set
        {
            _cboState = value;
        }
    }

    /// <summary>
    /// Swaps the SelectedIndexChanged subscription from the old status combo to the new one. The
    /// handler at the end of this file has an empty body, so a status change runs no code.
    /// </summary>
    internal ComboBox cboStatus
    {
        get
        {
            return _cboStatus;
        }

        set
        {
            System.EventHandler __cboStatus_SelectedIndexChanged = new System.EventHandler(cboStatus_SelectedIndexChanged);
            if (_cboStatus != null)
            {
                _cboStatus.SelectedIndexChanged -= __cboStatus_SelectedIndexChanged;
            }

            _cboStatus = value;
            if (_cboStatus != null)
            {
                _cboStatus.SelectedIndexChanged += __cboStatus_SelectedIndexChanged;
            }
        }
    }
        /// <summary>
        /// PicGenerateJson_Click reads AssesseeName from row 0 whenever ERI is unchecked, so this
        /// table must be loaded with at least one row before a JSON file is generated outside ERI
        /// mode.
        /// </summary>
        private DataTable dtAssesseeInfo;
        private DataTable dtBusCode;
        private DataTable dtTaxDetails;
        public string filePath;
        private short intM;

    internal MaskedTextBox mskDOB
    {
        get
        {
            return _mskDOB;
        }

        set
        {
            _mskDOB = value;
        }
    }

    internal FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
    {
        get
        {
            return _sprDeduction_Sheet1;
        }

        set
        {
            _sprDeduction_Sheet1 = value;
        }
    }
        private string strAckDate;
        private string strAckNo;
        public string streReturnFile;
        public string streReturnFileDefective;
        public string streReturnFileIntimation;
        public string streReturnFileRevised;
        private string strefilingPwd;

    internal TextBox txtAcknowNo
    {
        get
        {
            return _txtAcknowNo;
        }

        set
        {
            _txtAcknowNo = value;
        }
    }

    internal TextBox txtAddress1
    {
        get
        {
            return _txtAddress1;
        }

        set
        {
            _txtAddress1 = value;
        }
    }

    internal TextBox txtAddress2
    {
        get
        {
            return _txtAddress2;
        }

        set
        {
            _txtAddress2 = value;
        }
    }

    internal TextBox txtAddress3
    {
        get
        {
            return _txtAddress3;
        }

        set
        {
            _txtAddress3 = value;
        }
    }

    internal TextBox txtAddress4
    {
        get
        {
            return _txtAddress4;
        }

        set
        {
            _txtAddress4 = value;
        }
    }

    internal TextBox txtCity
    {
        get
        {
            return _txtCity;
        }

        set
        {
            _txtCity = value;
        }
    }

    internal TextBox txtEmail
    {
        get
        {
            return _txtEmail;
        }

        set
        {
            _txtEmail = value;
        }
    }

    internal TextBox txtFirstName
    {
        get
        {
            return _txtFirstName;
        }

        set
        {
            _txtFirstName = value;
        }
    }

    /// <summary>
    /// Two handlers are attached to gross total income: the deduction handler and the LTCG 112A
    /// handler. The second keeps txtGrossTotIncomeIncLTCG112A equal to gross total income plus LTCG
    /// 112A whenever gross total income changes.
    /// </summary>
    internal TextBox txtGrossTotalIncome
    {
        get
        {
            return _txtGrossTotalIncome;
        }

        set
        {
            // Handlers run in the order they were added, so the deduction recalculation runs
            // before the combined-income total is updated.
            System.EventHandler __txtGrossTotalIncome_TextChanged = new System.EventHandler(txtTotalDeduction_TextChanged);
            System.EventHandler __txtGrossTotalIncome_TextChanged1 = new System.EventHandler(txtLTCG112A_TextChanged);
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged -= __txtGrossTotalIncome_TextChanged;
                _txtGrossTotalIncome.TextChanged -= __txtGrossTotalIncome_TextChanged1;
            }

            _txtGrossTotalIncome = value;
            if (_txtGrossTotalIncome != null)
            {
                _txtGrossTotalIncome.TextChanged += __txtGrossTotalIncome_TextChanged;
                _txtGrossTotalIncome.TextChanged += __txtGrossTotalIncome_TextChanged1;
            }
        }
    }

    /// <summary>
    /// House-property income uses the business-income handler, so a change here triggers the same
    /// recalculation as a change to business income.
    /// </summary>
    internal TextBox txtHouseIncome
    {
        get
        {
            return _txtHouseIncome;
        }

        set
        {
            System.EventHandler __txtHouseIncome_TextChanged = new System.EventHandler(txtBusinessIncome_TextChanged);
            if (_txtHouseIncome != null)
            {
                _txtHouseIncome.TextChanged -= __txtHouseIncome_TextChanged;
            }

            _txtHouseIncome = value;
            if (_txtHouseIncome != null)
            {
                _txtHouseIncome.TextChanged += __txtHouseIncome_TextChanged;
            }
        }
    }

    internal TextBox txtIntermediaryCity
    {
        get
        {
            return _txtIntermediaryCity;
        }

        set
        {
            _txtIntermediaryCity = value;
        }
    }

    internal TextBox txtLastName
    {
        get
        {
            return _txtLastName;
        }

        set
        {
            _txtLastName = value;
        }
    }

    internal TextBox txtMiddleName
    {
        get
        {
            return _txtMiddleName;
        }

        set
        {
            _txtMiddleName = value;
        }
    }

    internal TextBox txtMobileNo1
    {
        get
        {
            return _txtMobileNo1;
        }

        set
        {
            _txtMobileNo1 = value;
        }
    }

    internal TextBox txtMobileNo2
    {
        get
        {
            return _txtMobileNo2;
        }

        set
        {
            _txtMobileNo2 = value;
        }
    }

    internal TextBox txtPIN
    {
        get
        {
            return _txtPIN;
        }

        set
        {
            _txtPIN = value;
        }
    }

    internal TextBox txtPhoneNo
    {
        get
        {
            return _txtPhoneNo;
        }

        set
        {
            _txtPhoneNo = value;
        }
    }

    internal MaskedTextBox txtRetDate
    {
        get
        {
            return _txtRetDate;
        }

        set
        {
            _txtRetDate = value;
        }
    }

    internal TextBox txtSTDCode
    {
        get
        {
            return _txtSTDCode;
        }

        set
        {
            _txtSTDCode = value;
        }
    }

    /// <summary>
    /// Detaches txtTotalDeduction_TextChanged from the old deduction box and attaches it to the new
    /// one. This is the same handler that runs when gross total income changes.
    /// </summary>
    internal TextBox txtTotalDeduction
    {
        get
        {
            return _txtTotalDeduction;
        }

        set
        {
            System.EventHandler __txtTotalDeduction_TextChanged = new System.EventHandler(txtTotalDeduction_TextChanged);
            if (_txtTotalDeduction != null)
            {
                _txtTotalDeduction.TextChanged -= __txtTotalDeduction_TextChanged;
            }

            _txtTotalDeduction = value;
            if (_txtTotalDeduction != null)
            {
                _txtTotalDeduction.TextChanged += __txtTotalDeduction_TextChanged;
            }
        }
    }

        /// <summary>
        /// Backing fields for the wrapping properties above. Writing to these fields directly skips
        /// the setters, so no event handlers are moved.
        /// </summary>
        private TabControl _TabControl1;

        private ComboBox _cboCountry;

        private ComboBox _cboReturnCode;

        private ComboBox _cboReturnType;

        private ComboBox _cboState;

        private ComboBox _cboStatus;

        private MaskedTextBox _mskDOB;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private TextBox _txtAcknowNo;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private TextBox _txtCity;

        private TextBox _txtEmail;

        private TextBox _txtFirstName;

        private TextBox _txtGrossTotalIncome;

        private TextBox _txtHouseIncome;

        private TextBox _txtIntermediaryCity;

        private TextBox _txtLastName;

        private TextBox _txtMiddleName;

        private TextBox _txtMobileNo1;

        private TextBox _txtMobileNo2;

        private TextBox _txtPIN;

        private TextBox _txtPhoneNo;

        private MaskedTextBox _txtRetDate;

        private TextBox _txtSTDCode;

        private TextBox _txtTotalDeduction;




		/// <summary>
		/// Cleared at the start of PicGenerateJson_Click. Nothing else in this file reads it.
		/// </summary>
		bool blnSave;

	/// <summary>
	/// Empty handler attached by the cboStatus setter. Changing the status has no effect until code
	/// is added here.
	/// </summary>
	private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
	{
	}

    internal CheckBox chkERI
    {
        get
        {
            return _chkERI;
        }

        set
        {
            _chkERI = value;
        }
    }

        /// <summary>
        /// A read-only style total that txtLTCG112A_TextChanged writes. The getter and setter hold
        /// no logic of their own.
        /// </summary>
        internal virtual TextBox txtGrossTotIncomeIncLTCG112A
        {
            get
            {
                return _txtGrossTotIncomeIncLTCG112A;
            }

            // MethodImplOptions.Synchronized on an instance setter locks on the form object for
            // the duration of the set.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGrossTotIncomeIncLTCG112A = value;
            }
        }

    /// <summary>
    /// Recomputes the combined income whenever gross total income or LTCG 112A changes. Both text
    /// boxes attach this method.
    /// </summary>
    private void txtLTCG112A_TextChanged(object sender, EventArgs e)
    {
        // Conversion.Val reads the leading number and treats empty or non-numeric text as 0. For
        // example, a gross total of "400000" and LTCG of "50000" give "450000". An empty LTCG box
        // gives just the gross total.
        txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
    }

        private CheckBox _chkERI;

        private TextBox _txtGrossTotIncomeIncLTCG112A;


    /// <summary>
    /// LTCG 112A carries three TextChanged handlers: business income, deduction, and the combined
    /// total. A change to it recalculates the other income and deduction figures and the combined
    /// gross total.
    /// </summary>
    internal virtual TextBox txtLTCG112A
    {
        get
        {
            return _txtLTCG112A;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler eventHandler = txtBusinessIncome_TextChanged;
            EventHandler eventHandler1 = txtTotalDeduction_TextChanged;
            // Handlers fire in the order they are added, so the combined-total update runs last,
            // after the business and deduction recalculations.
            EventHandler eventHandler2 = txtLTCG112A_TextChanged;
            if (_txtLTCG112A is not null)
            {
                _txtLTCG112A.TextChanged -= eventHandler;
                _txtLTCG112A.TextChanged -= eventHandler1;
                _txtLTCG112A.TextChanged -= eventHandler2;
            }

            _txtLTCG112A = value;
            if (_txtLTCG112A is not null)
            {
                _txtLTCG112A.TextChanged += eventHandler;
                _txtLTCG112A.TextChanged += eventHandler1;
                _txtLTCG112A.TextChanged += eventHandler2;
            }
        }
    }

        private TextBox _txtLTCG112A;



	/// <summary>
	/// Shows the acknowledgement preview with a wait cursor. There is no try block, so if
	/// AcknowledgementPreview throws, the wait cursor stays and the exception goes up to the
	/// caller.
	/// </summary>
	private void PicNonEReturnAckno_Click(object sender, EventArgs e)
	{
		Cursor = Cursors.WaitCursor;
		AcknowledgementPreview();
		Cursor = Cursors.Default;
	}

        /// <summary>
        /// Builds the Word preview. Its error handling follows the same pattern as the other
        /// handlers, but it is logged under the label "frmITR3 - PicPreview_Click".
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            // Any earlier VB project-error state is cleared before the preview starts, so a
            // leftover error is not reported as this one.
            ProjectData.ClearProjectError();
            try
            {
                // The cursor is set to the default after WordPopulation, but this method never
                // sets a wait cursor itself.
                WordPopulation();
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);

                string argstrEventName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref argstrEventName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


        /// <summary>
        /// Plain pass-through properties for labels, the tooltip, the house-property type combo,
        /// lblFillFrom and the notice date. Each setter only stores the field, under the instance
        /// lock that the Synchronized attribute adds.
        /// </summary>
        internal virtual Label Label113
        {
            get
            {
                return _Label113;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual Label Label114
        {
            get
            {
                return _Label114;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual Label Label94
        {
            get
            {
                return _Label94;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        internal virtual ToolTip ToolTip1
        {
            get
            {
                return _ToolTip1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip1 = value;
            }
        }

        internal virtual ComboBox cboHPType
        {
            get
            {
                return _cboHPType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboHPType = value;
            }
        }

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        /// <summary>
        /// Wires four handlers to the 80GA grid: Advance, Change, EditChange and MouseDown. The
        /// detach and attach blocks mirror each other, so swapping in another grid moves all four
        /// handlers together, and setting null leaves the old grid with none.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GA_EditChange;
                // The grid is cast to Control before MouseDown is wired, so this handler is added
                // to and removed from the base Control event.
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GA_MouseDown;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= AdvanceEventHandler;
                    _spr80GA.Change -= ChangeEventHandler;
                    _spr80GA.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GA).MouseDown -= MouseEventHandler;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += AdvanceEventHandler;
                    _spr80GA.Change += ChangeEventHandler;
                    _spr80GA.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GA).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// The sheet's CellChanged event is wired separately from the grid's own events. Replacing
        /// the grid without replacing its sheet keeps this subscription on the old sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GA_Sheet1_CellChanged;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Wires the 80GB grid the same way as 80GA: the same four event kinds, each with handlers
        /// of its own.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GB_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GB_MouseDown;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= AdvanceEventHandler;
                    _spr80GB.Change -= ChangeEventHandler;
                    _spr80GB.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GB).MouseDown -= MouseEventHandler;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += AdvanceEventHandler;
                    _spr80GB.Change += ChangeEventHandler;
                    _spr80GB.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GB).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// CellChanged subscription for the 80GB sheet, moved from the old sheet to the new one on
        /// each set.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GB_Sheet1_CellChanged;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GB_Sheet1 = value;
                if (_spr80GB_Sheet1 != null)
                {
                    _spr80GB_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Wires the 80GC grid with the same four events as the other donation grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GC_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GC_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GC_MouseDown;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= AdvanceEventHandler;
                    _spr80GC.Change -= ChangeEventHandler;
                    _spr80GC.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GC).MouseDown -= MouseEventHandler;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += AdvanceEventHandler;
                    _spr80GC.Change += ChangeEventHandler;
                    _spr80GC.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GC).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// CellChanged subscription for the 80GC sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GC_Sheet1_CellChanged;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GC_Sheet1 = value;
                if (_spr80GC_Sheet1 != null)
                {
                    _spr80GC_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Wires the 80GD grid with the same four events as the other donation grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = spr80GD_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = spr80GD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = spr80GD_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = spr80GD_MouseDown;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= AdvanceEventHandler;
                    _spr80GD.Change -= ChangeEventHandler;
                    _spr80GD.EditChange -= EditorNotifyEventHandler;
                    ((Control)_spr80GD).MouseDown -= MouseEventHandler;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += AdvanceEventHandler;
                    _spr80GD.Change += ChangeEventHandler;
                    _spr80GD.EditChange += EditorNotifyEventHandler;
                    ((Control)_spr80GD).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// CellChanged subscription for the 80GD sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler SheetViewEventHandler = spr80GD_Sheet1_CellChanged;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= SheetViewEventHandler;
                }

                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += SheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// The TCS grid has six handlers. Besides the four the donation grids use, it also has
        /// Enter and Leave, attached through the base Control events like MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTCS_Change;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTCS_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTCS_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTCS_MouseDown;
                EventHandler EventHandler = sprTCS_Enter;
                EventHandler EventHandler1 = sprTCS_Leave;
                if (_sprTCS != null)
                {
                    _sprTCS.Change -= ChangeEventHandler;
                    _sprTCS.Advance -= AdvanceEventHandler;
                    _sprTCS.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTCS).MouseDown -= MouseEventHandler;
                    ((Control)_sprTCS).Enter -= EventHandler;
                    ((Control)_sprTCS).Leave -= EventHandler1;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Change += ChangeEventHandler;
                    _sprTCS.Advance += AdvanceEventHandler;
                    _sprTCS.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTCS).MouseDown += MouseEventHandler;
                    ((Control)_sprTCS).Enter += EventHandler;
                    ((Control)_sprTCS).Leave += EventHandler1;
                }
            }
        }

        /// <summary>
        /// The TCS sheet has no event wiring in its setter, unlike the donation sheets.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// The grid whose first sheet PicGenerateJson_Click scans for the business and
        /// other-sources TDS totals. It carries six handlers, including Enter and Leave on the base
        /// Control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnOthThanSal
        {
            get
            {
                return _sprTDSOnOthThanSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDSOnOthThanSal_Change;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDSOnOthThanSal_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDSOnOthThanSal_EditChange;
                System.EventHandler EventHandler = sprTDSOnOthThanSal_Enter;
                System.EventHandler EventHandler1 = sprTDSOnOthThanSal_Leave;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTDSOnOthThanSal_MouseDown;
                if (_sprTDSOnOthThanSal != null)
                {
                    _sprTDSOnOthThanSal.Change -= ChangeEventHandler;
                    _sprTDSOnOthThanSal.Advance -= AdvanceEventHandler;
                    _sprTDSOnOthThanSal.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTDSOnOthThanSal).Enter -= EventHandler;
                    ((Control)_sprTDSOnOthThanSal).Leave -= EventHandler1;
                    ((Control)_sprTDSOnOthThanSal).MouseDown -= MouseEventHandler;
                }

                _sprTDSOnOthThanSal = value;
                if (_sprTDSOnOthThanSal != null)
                {
                    _sprTDSOnOthThanSal.Change += ChangeEventHandler;
                    _sprTDSOnOthThanSal.Advance += AdvanceEventHandler;
                    _sprTDSOnOthThanSal.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTDSOnOthThanSal).Enter += EventHandler;
                    ((Control)_sprTDSOnOthThanSal).Leave += EventHandler1;
                    ((Control)_sprTDSOnOthThanSal).MouseDown += MouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Column 5 of this sheet holds the gross amount and column 6 holds the income-head text
        /// that the generation checks read. Changing the layout of these columns changes the
        /// warnings.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnOthThanSal_Sheet1
        {
            get
            {
                return _sprTDSOnOthThanSal_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDSOnOthThanSal_Sheet1 = value;
            }
        }

        /// <summary>
        /// The salary TDS grid has four handlers, wired like the donation grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDSOnSalary
        {
            get
            {
                return _sprTDSOnSalary;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDSOnSalary_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDSOnSalary_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDSOnSalary_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTDSOnSalary_MouseDown;
                if (_sprTDSOnSalary != null)
                {
                    _sprTDSOnSalary.Advance -= AdvanceEventHandler;
                    _sprTDSOnSalary.Change -= ChangeEventHandler;
                    _sprTDSOnSalary.EditChange -= EditorNotifyEventHandler;
                    ((Control)_sprTDSOnSalary).MouseDown -= MouseEventHandler;
                }

                _sprTDSOnSalary = value;
                if (_sprTDSOnSalary != null)
                {
                    _sprTDSOnSalary.Advance += AdvanceEventHandler;
                    _sprTDSOnSalary.Change += ChangeEventHandler;
                    _sprTDSOnSalary.EditChange += EditorNotifyEventHandler;
                    ((Control)_sprTDSOnSalary).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDSOnSalary_Sheet1
        {
            get
            {
                return _sprTDSOnSalary_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDSOnSalary_Sheet1 = value;
            }
        }

        /// <summary>
        /// All four donation-amount boxes, A to D, share txtAmtDonationA_TextChanged. A change in
        /// any of them runs the same recalculation, whichever box raised it.
        /// </summary>
        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= EventHandler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Uses the A box's handler, so code in that handler cannot assume the change came from box
        /// A.
        /// </summary>
        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= EventHandler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= EventHandler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= EventHandler;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// The four eligible-amount boxes, A to D, share txtELgAmtDonationA_TextChanged in the same
        /// way as the amount boxes.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationA
        {
            get
            {
                return _txtELgAmtDonationA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationB
        {
            get
            {
                return _txtELgAmtDonationB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Attaches txtPAN_LostFocus to the PAN box. The PAN text also goes into every JSON file
        /// name that PicGenerateJson_Click builds.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtPAN_LostFocus;
                if (_txtPAN != null)
                {
                    _txtPAN.LostFocus -= EventHandler;
                }

                _txtPAN = value;
                if (_txtPAN != null)
                {
                    _txtPAN.LostFocus += EventHandler;
                }
            }
        }

        /// <summary>
        /// TCS paid uses the advance-tax handler, so a change to it triggers the same recalculation
        /// as a change to advance tax paid.
        /// </summary>
        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtAdvTaxPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= EventHandler;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtTCSTotAmtClaimed
        {
            get
            {
                return _txtTCSTotAmtClaimed;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTCSTotAmtClaimed = value;
            }
        }

        /// <summary>
        /// Attaches txtTaxPayableAfterRebate_TextChanged, so any recalculation that writes this box
        /// starts that handler in turn.
        /// </summary>
        internal virtual TextBox txtTaxPayableAfterRebate
        {
            get
            {
                return _txtTaxPayableAfterRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtTaxPayableAfterRebate_TextChanged;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged -= EventHandler;
                }

                _txtTaxPayableAfterRebate = value;
                if (_txtTaxPayableAfterRebate != null)
                {
                    _txtTaxPayableAfterRebate.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// The totals in this group, for claimed amounts, eligible and total 80G donations, and tax
        /// deducted from salary, have plain setters with no handlers.
        /// </summary>
        internal virtual TextBox txtTotAmtClaimed
        {
            get
            {
                return _txtTotAmtClaimed;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmtClaimed = value;
            }
        }

        internal virtual TextBox txtTotEligibleDonat80G
        {
            get
            {
                return _txtTotEligibleDonat80G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotEligibleDonat80G = value;
            }
        }

        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return _txtTotTaxDeductedFrmSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDeductedFrmSal = value;
            }
        }

        internal virtual TextBox txtTotalDonat80G
        {
            get
            {
                return _txtTotalDonat80G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDonat80G = value;
            }
        }

        /// <summary>
        /// Backing fields for the properties above. Assigning a field directly skips the handler
        /// moves done in the setters.
        /// </summary>
        private Label _Label113;

        private Label _Label114;

        private Label _Label116;

        private Label _Label120;

        private Label _Label121;

        private Label _Label122;

        private Label _Label94;

        private ToolTip _ToolTip1;

        private ComboBox _cboHPType;

        private Label _lblFillFrom;

        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        private FarPoint.Win.Spread.FpSpread _spr80GA;

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDSOnOthThanSal;

        private FarPoint.Win.Spread.SheetView _sprTDSOnOthThanSal_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDSOnSalary;

        private FarPoint.Win.Spread.SheetView _sprTDSOnSalary_Sheet1;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private TextBox _txtELgAmtDonationC;

        private TextBox _txtELgAmtDonationD;

        private System.Windows.Forms.MaskedTextBox _txtPAN;

        private TextBox _txtTCSPaid;

        private TextBox _txtTCSTotAmtClaimed;

        private TextBox _txtTaxPayableAfterRebate;

        private TextBox _txtTotAmtClaimed;

        private TextBox _txtTotEligibleDonat80G;

        private TextBox _txtTotTaxDeductedFrmSal;

        private TextBox _txtTotalDonat80G;

    }
}
