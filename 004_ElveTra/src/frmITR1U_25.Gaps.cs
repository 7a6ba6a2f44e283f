/*
 * Gives frmITR1U_25 its control properties and several handlers. They total the income fields,
 * save the return to a per-assessee file under the shared ITR folder, reload the matching file
 * when the return type changes, and start preview and JSON validation. Each control property keeps
 * its control in a backing field; where the control has handlers, setting the property moves them
 * from the old control to the new one. The save handler and the return-type handler build file
 * names the same way: DBPath\ITR\ITR-4S, the assessee number, a space, strAY and a one-letter
 * suffix for revised, rectification or defective returns. So a return saved under one type is the
 * file found again when that type is chosen. The shared values in TPITRMod1 (DBPath,
 * intAssesseeNo, strAY, blnSaveinDB) must be set before these handlers run.
 */
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR1U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR1U_25
    {


    /// <summary>
    /// Plain accessor over _cboReturnCode with no handlers attached. The Synchronized setter locks
    /// the form instance while it assigns. The return-type handler writes the return code text
    /// through this property.
    /// </summary>
    internal virtual System.Windows.Forms.ComboBox cboReturnCode
    {
        get => _cboReturnCode;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboReturnCode = value;
    }

    internal virtual System.Windows.Forms.ComboBox cboState
    {
        get => _cboState;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboState = value;
    }

    internal virtual System.Windows.Forms.CheckBox chkERI
    {
        get => _chkERI;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _chkERI = value;
    }

    internal virtual System.Windows.Forms.MaskedTextBox mskDOB
    {
        get => _mskDOB;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _mskDOB = value;
    }

    /// <summary>
    /// Setting the spread first unhooks the four handlers from the spread currently held, then
    /// hooks them to the new one. Removing with freshly made delegates works because delegates for
    /// the same method and target compare equal. A replaced spread therefore stops calling into
    /// this form, and setting the same spread twice does not double its handlers.
    /// </summary>
    internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
    {
        get => _sprDeduction;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
            FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
            FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduction_ComboCloseUp);
            System.Windows.Forms.MouseEventHandler value4 = new System.Windows.Forms.MouseEventHandler(sprDeduction_MouseDown);
            FarPoint.Win.Spread.FpSpread _sprDeduction1 = _sprDeduction;
            if (_sprDeduction1 is not null)
            {
                _sprDeduction1.Advance -= value1;
                _sprDeduction1.Change -= value2;
                _sprDeduction1.ComboCloseUp -= value3;
                ((System.Windows.Forms.Control)_sprDeduction1).MouseDown -= value4;
            }

            // The field is assigned before it is read again, so the handlers go on the new value.
            // Setting null leaves no spread and no handlers attached.
            _sprDeduction = value;
            _sprDeduction1 = _sprDeduction;
            if (_sprDeduction1 is not null)
            {
                _sprDeduction1.Advance += value1;
                _sprDeduction1.Change += value2;
                _sprDeduction1.ComboCloseUp += value3;
                ((System.Windows.Forms.Control)_sprDeduction1).MouseDown += value4;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtAcknowNo
    {
        get => _txtAcknowNo;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAcknowNo = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress1
    {
        get => _txtAddress1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress1 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress3
    {
        get => _txtAddress3;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress3 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtAddress4
    {
        get => _txtAddress4;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddress4 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtCity
    {
        get => _txtCity;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtCity = value;
    }

    internal virtual System.Windows.Forms.TextBox txtEmail
    {
        get => _txtEmail;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtEmail = value;
    }

    /// <summary>
    /// Same handler swap as sprDeduction, with one TextChanged handler that recomputes total income
    /// from gross income and deductions.
    /// </summary>
    internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
    {
        get => _txtGrossTotalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtGrossTotalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtGrossTotalIncome1 = _txtGrossTotalIncome;
            if (_txtGrossTotalIncome1 != null)
            {
                _txtGrossTotalIncome1.TextChanged -= value1;
            }

            _txtGrossTotalIncome = value;
            _txtGrossTotalIncome1 = _txtGrossTotalIncome;
            if (_txtGrossTotalIncome1 != null)
            {
                _txtGrossTotalIncome1.TextChanged += value1;
            }
        }
    }

    /// <summary>
    /// House income, other income and salary income all hook txtSalIncome_TextChanged, so editing
    /// any of the three runs the same handler.
    /// </summary>
    internal virtual System.Windows.Forms.TextBox txtHouseIncome
    {
        get => _txtHouseIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtHouseIncome1 = _txtHouseIncome;
            if (_txtHouseIncome1 != null)
            {
                _txtHouseIncome1.TextChanged -= value1;
            }

            _txtHouseIncome = value;
            _txtHouseIncome1 = _txtHouseIncome;
            if (_txtHouseIncome1 != null)
            {
                _txtHouseIncome1.TextChanged += value1;
            }
        }
    }

    /// <summary>
    /// Same handler swap; each text change in this box runs txtInterest234C_TextChanged.
    /// </summary>
    internal virtual System.Windows.Forms.TextBox txtInterest234C
    {
        get => _txtInterest234C;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtInterest234C_TextChanged);
            System.Windows.Forms.TextBox _txtInterest234C1 = _txtInterest234C;
            if (_txtInterest234C1 != null)
            {
                _txtInterest234C1.TextChanged -= value1;
            }

            _txtInterest234C = value;
            _txtInterest234C1 = _txtInterest234C;
            if (_txtInterest234C1 != null)
            {
                _txtInterest234C1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
    {
        get => _txtIntermediaryCity;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtIntermediaryCity = value;
    }

    internal virtual System.Windows.Forms.TextBox txtMobileNo1
    {
        get => _txtMobileNo1;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtMobileNo1 = value;
    }

    internal virtual System.Windows.Forms.TextBox txtOtherIncome
    {
        get => _txtOtherIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtOtherIncome1 = _txtOtherIncome;
            if (_txtOtherIncome1 != null)
            {
                _txtOtherIncome1.TextChanged -= value1;
            }

            _txtOtherIncome = value;
            _txtOtherIncome1 = _txtOtherIncome;
            if (_txtOtherIncome1 != null)
            {
                _txtOtherIncome1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtPIN
    {
        get => _txtPIN;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtPIN = value;
    }

    /// <summary>
    /// A MaskedTextBox despite its prefix; the return-type handler writes strAckDate into it on
    /// every change.
    /// </summary>
    internal virtual System.Windows.Forms.MaskedTextBox txtRetDate
    {
        get => _txtRetDate;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtRetDate = value;
    }

    internal virtual System.Windows.Forms.TextBox txtSalIncome
    {
        get => _txtSalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtSalIncome_TextChanged);
            System.Windows.Forms.TextBox _txtSalIncome1 = _txtSalIncome;
            if (_txtSalIncome1 != null)
            {
                _txtSalIncome1.TextChanged -= value1;
            }

            _txtSalIncome = value;
            _txtSalIncome1 = _txtSalIncome;
            if (_txtSalIncome1 != null)
            {
                _txtSalIncome1.TextChanged += value1;
            }
        }
    }

    /// <summary>
    /// Same handler swap; each change to the deduction total runs txtTotalDeduction_TextChanged.
    /// </summary>
    internal virtual System.Windows.Forms.TextBox txtTotalDeduction
    {
        get => _txtTotalDeduction;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            System.EventHandler value1 = new System.EventHandler(txtTotalDeduction_TextChanged);
            System.Windows.Forms.TextBox _txtTotalDeduction1 = _txtTotalDeduction;
            if (_txtTotalDeduction1 != null)
            {
                _txtTotalDeduction1.TextChanged -= value1;
            }

            _txtTotalDeduction = value;
            _txtTotalDeduction1 = _txtTotalDeduction;
            if (_txtTotalDeduction1 != null)
            {
                _txtTotalDeduction1.TextChanged += value1;
            }
        }
    }

    internal virtual System.Windows.Forms.TextBox txtTotalIncome
    {
        get => _txtTotalIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtTotalIncome = value;
    }


        /// <summary>
        /// Total income is gross income minus total deduction, written into txtTotalIncome and then
        /// read back to decide how to show it.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtTotalDeduction.Text));
            // Val reads the leading number of each text and gives 0 for blank or non-numeric text,
            // so a blank deduction leaves the gross as the total. Example: gross 1000 and
            // deduction 1500 give -500, which takes this branch and shows 0.
            if (Conversion.Val(txtTotalIncome.Text) <= 0d)
            {
                txtTotalIncome.Text = Conversions.ToString((double)0);
            }
            else
            {
                // Only a positive total is passed through RoundNumberToNearest10 and then
                // Math.Round before display; zero and negative totals never reach the rounding.
                txtTotalIncome.Text = Conversions.ToString(Math.Round((double)TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            }
        }

		private void PicPreview_Click(object sender, EventArgs e)
		{
			// The VB error state is cleared first so an error left by earlier code is not reported
			// against this click.
			ProjectData.ClearProjectError();
			try
			{
				this.WordPopulation();
				// The cursor is reset only when WordPopulation returns normally; the catch block
				// leaves it unchanged.
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string StrFunName = "frmITR3 - PicPreview_Click";
				// LogError takes the procedure name by reference; ReportErrors follows, and the
				// project error is cleared last so it does not carry into later handlers.
				ClsError.LogError(ref StrFunName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                // blnSaveReturn is true for the whole save and is set back to false only after the
                // last step completes.
                this.blnSaveReturn = true;
                // CompareString treats a null DBPath like an empty one, so an unset shared folder
                // stops the save here with a message and writes nothing.
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                    return;
                }
                string strFileToSave;
                // The return type picks the suffix. For example, with intAssesseeNo 7 a Revised
                // return is saved as DBPath\ITR\ITR-4S 7, a space, strAY and then R; the original
                // return has no suffix.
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
                string itrDirecoty = TPITRMod1.DBPath + @"\ITR";
                // The ITR folder is created when absent, because the file is written directly
                // inside it.
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(itrDirecoty))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(itrDirecoty);
                }
                // Any file already under this name is deleted before GenerateJson runs, so the old
                // file is not left in place under the new save.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileToSave))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileToSave);
                }
                // Conversions.ToBoolean turns GenerateJson's result into a flag. A false result
                // shows an error message, and the steps below still run.
                if (Conversions.ToBoolean(GenerateJson(strFileToSave)) == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // When blnSaveinDB is set, the file path is also handed to clsSaveXMLtoDB with the
                // label "ITR4".
                if (TPITRMod1.blnSaveinDB)
                {
                    var objSaveXML = new clsSaveXMLtoDB();
                    objSaveXML.savefilestoDB("ITR4", strFileToSave);
                }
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
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			// These four paths follow the same pattern and suffixes as PicSave_Click, so each
			// return type looks for the file saved under it.
			streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			// The acknowledgement number and date are restored from strAckNo and strAckDate on
			// every change, before the load check.
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			// While blnLoadFormITR is true, a change only refreshes the paths and acknowledgement
			// fields; no file is imported and no prompt is shown.
			if (!blnLoadFormITR)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{

					// Dir returns an empty string when no file matches, so a non-empty result
					// means a saved revised return exists and is imported without asking.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						// Open Revise if File Exist
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						// With no saved file the user chooses. Yes clears the form and runs the
						// fill-from-computation click handler with null sender and arguments. No
						// keeps the current data and only updates the label.
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					// The revised return code is set whichever branch ran, including when the user
					// answered No.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{

					// Rectification shows this notice and moves focus to the last name box before
					// loading, and it does not change cboReturnCode.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						// Here the saved-data label is blue, where the other return types use red.
						lblFillFrom.ForeColor = Color.Blue;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}

				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{

					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
						{
							ClearForm();
							PicFillFrmComputation_Click(null, null);
						}
						else
						{
							lblFillFrom.Text = "Fill from Original Data";
							lblFillFrom.ForeColor = Color.Blue;
						}
					}
					// The defective-return code is set after either branch, as with the revised
					// code above.
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else
				{
					// An original return never prompts. Without a saved file only the label
					// changes, and the form keeps whatever it already holds.
					if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFile);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else
					{
						lblFillFrom.Text = "Fill from Computation";
						lblFillFrom.ForeColor = Color.Blue;
					}


				}
			}
		}

        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // Validation goes to JsonValidationSW with the selection "4U" and an empty second
            // argument; no data from this form is passed to it.
            var ObjJsonValidation = new JsonValidationSW();
            ObjJsonValidation.ITRSelection("4U","");
        }
    }
}
