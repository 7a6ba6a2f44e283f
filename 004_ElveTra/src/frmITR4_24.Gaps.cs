/*
 * Handles the ITR-4 form's toolbar actions: filling it from the computation, exporting a json
 * return through a save dialog, importing a json file, saving the return to the shared folder, and
 * the acknowledgement and Word previews. After an export, the entered figures are checked against
 * several filing thresholds and the resulting warning is shown. The fill, import and save paths
 * each set lblFillFrom to a label of their own, so its text shows where the current figures came
 * from. Both export and save write the file through GenerateJson. Export takes its path from the
 * dialog. Save builds its path from DBPath, the assessee number and strAY.
 */
using BriteRex.API21;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using static ElvaTec.clsLogin;

// Members that the files of frmITR4_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR4_24
    {

		
		/// <summary>
		/// ClearForm runs before FillfromDataBase, so values already on the form are not kept. The
		/// two regime combos are disabled before the fill runs.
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
				// Violet marks a fill from the computation, as against the colours the import and
				// save paths use.
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				// On any exception the error is logged under this form and handler label through
				// ClsError.LogError, then ClsError.ReportErrors runs and the project error is
				// cleared, so the click ends without leaving an error set.
				ProjectData.SetProjectError(ex);
				string strFormName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		
		/// <summary>
		/// Writes the return to a json file the user chooses, then warns about figures that the
		/// filing rules may reject. Nothing is written when Revision in DatabaseVersion rounds to
		/// more than 10, or when CheckFreeLicense returns false for the text of cboReturnCode.
		/// </summary>
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			TPITRMod1.strsql = "Select Revision from DatabaseVersion";
			// The value goes through Conversion.Val and Math.Round, so non-numeric text counts as
			// 0 and passes. For example, a Revision of 10.4 rounds to 10 and passes, while 10.6
			// rounds to 11 and stops here.
			if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null))) > 10)
			{
				MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Contoso Software Pvt Ltd - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
				return;
			}
			if (Connect.CheckFreeLicense(cboReturnCode.Text))
			{
				blnSave = false;
				SaveFileDialog SaveJsonFileDialog = new SaveFileDialog();
				// The XMLFolder option is used as the dialog's starting folder only when the
				// options table has rows, holds that key and the folder exists. Otherwise the
				// dialog keeps its default folder.
				if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
				{
					SaveJsonFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
				}
				SaveJsonFileDialog.Filter = "Json files (*.json)|*.json|All files (*.*)|*.*";
				SaveJsonFileDialog.FilterIndex = 0;
				// In ERI mode the name is the PAN, "_ITR-4_", the first four characters of strAY
				// and "_N_0001". The other names begin with the trimmed AssesseeName of the first
				// AssesseeInfo row, so that table must have a row when chkERI is clear.
				if (chkERI.Checked)
				{
					SaveJsonFileDialog.FileName = txtPAN.Text + "_" + "ITR-4_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
				}
				else
				{
					// cboReturnType index 1, 2 or 3 puts R, T or C before the four strAY
					// characters. Any other index, including 0 or -1, puts nothing there.
					if (cboReturnType.SelectedIndex == 1)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_R" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_T" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_C" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						SaveJsonFileDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_" + "ITR-4_" + Strings.Left(TPITRMod1.strAY, 4);
					}
				}
				// Any dialog result but Cancel continues. A file of that name is deleted first, so
				// GenerateJson always writes a fresh file, and then CheckJsonFileForValidation(1)
				// runs.
				if (SaveJsonFileDialog.ShowDialog() != DialogResult.Cancel)
				{
					TPITRMod1.strITRFile = SaveJsonFileDialog.FileName;
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
					{
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
					}
					GenerateJson(TPITRMod1.strITRFile);
					CheckJsonFileForValidation(1);
					// Each check below that fires assigns strMessage, and only the regime check
					// appends with +=. So the message shown holds the last assigned text, plus the
					// regime note when that also applies.
					string strMessage = "";
					double dblITROtherTDS = 0, dblITRBusinessTDS = 0;
					// The threshold is 5000000 in the units of txtTotalIncome. A value of exactly
					// 5000000 raises no warning.
					if (Conversion.Val(txtTotalIncome.Text) > 5000000)
					{
						strMessage = "If Total Income is greater than 50 Lakhs, then fill ITR-3/5." + "\r\n";
					}
					// The 234F check uses 300000 under the new regime and 250000 otherwise. The
					// return type must be "Original", the code must start with "12-" and
					// txtInterest234F must read 0; the & operator evaluates every part.
					if (blnNewTaxRegime)
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 300000 & Conversion.Val(txtInterest234F.Text) == 0)
						{
							strMessage = "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					else
					{
						if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 250000 & Conversion.Val(txtInterest234F.Text) == 0)
						{
							strMessage = "Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
						}
					}
					// This warns only for status "Individual" when both the Aadhaar enrolment id
					// and the number are empty.
					if (Operators.CompareString(txtAadharId.Text, "", false) == 0 & Operators.CompareString(txtAadharNo.Text, "", false) == 0 & Operators.CompareString(cboStatus.Text, "Individual", false) == 0)
					{
						strMessage = "Part A Personal Information  -- Aadhaar Enrolment Id or Aadhar No. not entered." + "\r\n";
					}
					// The loop runs from row 0 to NonEmptyRowCount - 1, so an empty sheet gives -1
					// and no passes. Column 6 holds the head of income and column 5 the amount.
					// Rows with any other head text are skipped.
					for (short i = 0; i <= Conversions.ToShort(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1); i++)
					{
						if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Business / Profession", false) == 0)
						{
							object objectValue2 = sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value;
							dblITRBusinessTDS = dblITRBusinessTDS + Conversion.Val(RuntimeHelpers.GetObjectValue(objectValue2));
						}
						else if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text, "from Other Sources", false) == 0)
						{
							object objectValue3 = sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Value;
							dblITROtherTDS = dblITROtherTDS + Conversion.Val(RuntimeHelpers.GetObjectValue(objectValue3));
						}
					}
					// Business TDS is compared with the sum of the three gross turnover boxes and
					// the vehicle income. For example, TDS rows of 30000 and 25000 against
					// turnovers of 40000 and 10000 give 55000 > 50000, which triggers the warning.
					if (dblITRBusinessTDS > Conversion.Val(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTO44ADA.Text) + Conversion.Val(txtPIncFrmHVehicles.Text)))
					{
						strMessage = "Gross Amount in TDS on Business Income is more than Gross Receipt from Business Income. In case of deemed income 44AE skip this Message." + "\r\n";
					}
					// Other-source TDS is compared with txtOtherIncom alone.
					if (dblITROtherTDS > Conversion.Val(txtOtherIncom.Text))
					{
						strMessage = "Gross Amount in TDS on Other Sources should be not more than Gross Income from Other Sources." + "\r\n";
					}
					// The warning appears only when both capital and assets read 0. Empty boxes
					// also count as 0 through Conversion.Val.
					if (Conversion.Val(txtFinTotCapi.Text) == 0 & Conversion.Val(txtFinTotAsset.Text) == 0)
					{
						strMessage = "Financial Particulars of the Business in Business Details is entered Zero (0).";
					}
					// This check tests a prefix of "12" without the dash, unlike the 234F check,
					// and adds its note to whatever text strMessage already holds.
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strMessage += "#.Old Tax Regime not applicable if Return filing after due date.";
					}
					// An empty strMessage means no check fired, and no box is shown.
					if (Operators.CompareString(strMessage, "", false) != 0)
					{
						Interaction.MsgBox(strMessage);
					}
				}
			}
		}
		
		/// <summary>
		/// Cancel returns before ClearForm, so a cancelled dialog leaves the form as it was. After
		/// ImportJSon, the label turns blue and btnSaveToComputation is made visible. Any exception
		/// is logged under this handler's label.
		/// </summary>
		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog OpenJSONFileDialog = new OpenFileDialog();
				OpenJSONFileDialog.DefaultExt = ".json";
				OpenJSONFileDialog.Filter = "Json File (*.json)|*.json";
				if (OpenJSONFileDialog.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}
				ClearForm();
				ImportJSon(OpenJSONFileDialog.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				btnSaveToComputation.Visible = true;
			}
			catch (Exception exx)
			{
				ProjectData.SetProjectError(exx);
				string strFormName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                // blnSaveReturn stays true from here until the last step of the try block, which
                // sets it back to false.
                blnSaveReturn = true;
                string strPath;
                // An empty DBPath stops the save before any folder or file work, with a message
                // asking for the shared path.
                if ( Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D");
                }

                else
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY);
                }
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                // The ITR folder is created when it is absent, and any earlier file at strPath is
                // deleted before GenerateJson writes it.
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                // GenerateJson's result is converted to bool. False shows ShowErrorMessage(""),
                // but the database copy and the "Form Saved" label still follow.
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // With blnSaveinDB set, the written file is also passed to clsSaveXMLtoDB under
                // the key "ITR4".
                if (TPITRMod1.blnSaveinDB)
                {
                    var objsavedb = new clsSaveXMLtoDB();
                    objsavedb.savefilestoDB("ITR4", strPath);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;
                blnSaveReturn = false;
            }
            catch (Exception exc)
            {
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string strFunctionName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strFunctionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }


		/// <summary>
		/// The setter only stores the control in the backing field and attaches no handler.
		/// Synchronized makes the setter lock on the form instance.
		/// </summary>
		internal virtual TextBox txtGrossTotIncomeIncLTCG112A
		{
			get
			{
				return _txtGrossTotIncomeIncLTCG112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtGrossTotIncomeIncLTCG112A = value;
			}
		}

        private TextBox _txtGrossTotIncomeIncLTCG112A;



        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // The wait cursor is shown for the duration of the preview call.
            Cursor = Cursors.WaitCursor;
            AcknowledgementPreview();
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// The project error is cleared before WordPopulation runs. The cursor is reset to Default
        /// only when WordPopulation returns without throwing. Exceptions are logged under the label
        /// "frmITR3 - PicPreview_Click".
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}
