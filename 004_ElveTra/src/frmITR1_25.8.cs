/*
 * Loads Chapter VI-A deduction rows from the database into three grids, runs the form's toolbar
 * actions and keeps donation totals in step with their grid. Filling from the computation clears
 * the form before reloading it, and importing a JSON file does the same once a file is picked.
 * JSON generation is guarded by a usage count and a licence check, then writes the file and
 * gathers warnings about it into one message box. Grid handlers keep running totals in text boxes
 * and record which grid was last clicked, and the preview menu relies on that shared
 * `TPITRMod1.activeSpread` to choose a sheet and its footer total.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Runs one query per table (80GGC contributions, 80DD details, 80U details) for the
        /// current `TPITRMod1.intAssesseeNo` and `TPITRMod1.strAY`, and copies each result row into
        /// the row of the same index in the matching grid. Rows are written over in place and never
        /// cleared, so any rows already in a grid beyond the fetched count keep their old text.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            // One table variable is reused for all three queries and replaced before each fill.
            DataTable dtChapVIADeduct = new DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtChapVIADeduct = new DataTable();
            dtChapVIADeduct = Connect.GetTable(TPITRMod1.strsql);

            // The loops count with the form field `i`, not a local, so after this method the field
            // holds the row count of the last query (80U).
            this.i = 0;
            int loopTo = dtChapVIADeduct.Rows.Count - 1;
            for (i = 0; i <= loopTo; i++)
            {
                // Grows the sheet whenever the row being written is its last row, so a sheet that
                // starts with at least one row keeps an empty row below the data. For example,
                // with RowCount 3, writing row 2 raises RowCount to 4.
                if (i >= this.spr80GGC_Sheet1.RowCount - 1)
                    this.spr80GGC_Sheet1.RowCount += 1;
                this.spr80GGC_Sheet1.Cells[i, 0].Text = dtChapVIADeduct.Rows[i]["ContributionDate"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 1].Text = dtChapVIADeduct.Rows[i]["CashContribution"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 2].Text = dtChapVIADeduct.Rows[i]["OthContribution"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 3].Text = dtChapVIADeduct.Rows[i]["Totalcontribution"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 4].Text = dtChapVIADeduct.Rows[i]["Eligiblecontribution"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 5].Text = dtChapVIADeduct.Rows[i]["TransactionRefr"].ToString();
                this.spr80GGC_Sheet1.Cells[i, 6].Text = dtChapVIADeduct.Rows[i]["IFSCCode"].ToString();
            }
            // Calls the 80GGC change handler directly, with null sender and arguments, so that
            // whatever it derives from the grid is refreshed after the bulk fill. The 80DD and 80U
            // grids get no such call here.
            this.spr80GGC_Change(null, null);

            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtChapVIADeduct = new DataTable();
            dtChapVIADeduct = Connect.GetTable(TPITRMod1.strsql);

            this.i = 0;
            int loopTo1 = dtChapVIADeduct.Rows.Count - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                // Same growth rule as the 80GGC grid; columns 0–7 take the eight 80DD fields in
                // order.
                if (i >= this.spr80DD_Sheet1.RowCount - 1)
                    this.spr80DD_Sheet1.RowCount += 1;
                this.spr80DD_Sheet1.Cells[i, 0].Text = dtChapVIADeduct.Rows[i]["DisableNature"].ToString();
                this.spr80DD_Sheet1.Cells[i, 1].Text = dtChapVIADeduct.Rows[i]["DeductionAmount"].ToString();
                this.spr80DD_Sheet1.Cells[i, 2].Text = dtChapVIADeduct.Rows[i]["DependType"].ToString();
                this.spr80DD_Sheet1.Cells[i, 3].Text = dtChapVIADeduct.Rows[i]["DependPAN"].ToString();
                this.spr80DD_Sheet1.Cells[i, 4].Text = dtChapVIADeduct.Rows[i]["DependAadhaar"].ToString();
                this.spr80DD_Sheet1.Cells[i, 5].Text = dtChapVIADeduct.Rows[i]["TypeOfDisability"].ToString();
                this.spr80DD_Sheet1.Cells[i, 6].Text = dtChapVIADeduct.Rows[i]["frmAckNo"].ToString();
                this.spr80DD_Sheet1.Cells[i, 7].Text = dtChapVIADeduct.Rows[i]["UDIDNo"].ToString();
            }

            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtChapVIADeduct = new DataTable();
            dtChapVIADeduct = Connect.GetTable(TPITRMod1.strsql);

            this.i = 0;
            int loopTo2 = dtChapVIADeduct.Rows.Count - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                // Same growth rule again; the 80U grid has five columns and no dependant fields.
                if (i >= this.spr80U_Sheet1.RowCount - 1)
                    this.spr80U_Sheet1.RowCount += 1;
                this.spr80U_Sheet1.Cells[i, 0].Text = dtChapVIADeduct.Rows[i]["DisableNature"].ToString();
                this.spr80U_Sheet1.Cells[i, 1].Text = dtChapVIADeduct.Rows[i]["DeductionAmount"].ToString();
                this.spr80U_Sheet1.Cells[i, 2].Text = dtChapVIADeduct.Rows[i]["TypeOfDisability"].ToString();
                this.spr80U_Sheet1.Cells[i, 3].Text = dtChapVIADeduct.Rows[i]["frmAckNo"].ToString();
                this.spr80U_Sheet1.Cells[i, 4].Text = dtChapVIADeduct.Rows[i]["UDIDNo"].ToString();
            }
        }

        /// <summary>
        /// Reloads the whole form from stored data. ClearForm runs first so values from an earlier
        /// fill or import do not survive.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            this.Cursor = Cursors.WaitCursor;
            ClearForm();
            // The tax-regime combos are locked while the form shows computation data.
            this.cboNewTaxRegime.Enabled = false;
            this.cboNewregmOUT.Enabled = false;
            this.cboITRDueDate.SelectedIndex = 0;
            FillFromDataBase();
            // The acknowledgement number is always copied, but the return date is set only when
            // `strAckDate` parses as a date, so a blank or bad value leaves the field as ClearForm
            // left it.
            this.txtAcknowNo.Text = this.strAckNo;
            if (Information.IsDate(this.strAckDate))
                this.txtRetDate.Text = this.strAckDate;
            this.Cursor = Cursors.Default;
            this.lblFillFrom.Text = "Filled From Computation";
            this.lblFillFrom.ForeColor = Color.Blue;
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Writes the ITR-1 JSON for the current assessee and then shows every warning found in one
        /// message box.
        /// </summary>
        private void PicGenerateJson_Click(object sender, EventArgs e)
        {
            string argstr = TPITRMod1.strAY;
            // The switch has only a default branch, so the usage check runs for every assessment
            // year, including "2023-24".
            switch (Operators.CompareString(argstr, "2023-24", false))
            {
                default:
                    {
                        TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                        // Stops before any dialog when the Revision value from DatabaseVersion,
                        // read as a number and rounded, is above 10. `Conversion.Val` turns a
                        // non-numeric value into 0, which lets generation go on.
                        if ((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
                        {
                            MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Softech Ltd. - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                            return;
                        }
                        break;
                    }
            }

            // Nothing happens unless `Connect.CheckFreeLicense` accepts the selected return code.
            if (Connect.CheckFreeLicense(this.cboReturnCode.Text))
            {
                blnSaveReturn = false;
                var objSaveFile = new SaveFileDialog();
                // Starts the save dialog in the configured 'XMLFolder' option folder, but only if
                // that option exists and the folder is still on disk.
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                            objSaveFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                    }
                }
                objSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                objSaveFile.FilterIndex = 0;
                // The suggested file name depends on the mode. With ERI checked it is PAN +
                // "_ITR-1_" + the first four characters of the AY + "_N_0001" (for example
                // "ABCDE1234F_ITR-1_2024_N_0001" for AY "2024-25"). Return type indexes 1, 2 and 3
                // put R, C or T before the year after the trimmed assessee name. Any other index
                // adds no letter and does not trim the name.
                if (this.chkERI.Checked)
                    objSaveFile.FileName = this.txtPAN.Text + "_ITR-1_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                else if (this.cboReturnType.SelectedIndex == 1)
                    objSaveFile.FileName = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + this.txtPAN.Text + "_ITR-1_R" + Strings.Left(TPITRMod1.strAY, 4);
                else if (this.cboReturnType.SelectedIndex == 2)
                    objSaveFile.FileName = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + this.txtPAN.Text + "_ITR-1_C" + Strings.Left(TPITRMod1.strAY, 4);
                else if (this.cboReturnType.SelectedIndex == 3)
                    objSaveFile.FileName = Strings.Trim(this.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + this.txtPAN.Text + "_ITR-1_T" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    objSaveFile.FileName = this.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString() + "_" + this.txtPAN.Text + "_ITR-1_" + Strings.Left(TPITRMod1.strAY, 4);
                // All the remaining work, including restoring the cursor, happens only if the user
                // confirms a file name.
                if (objSaveFile.ShowDialog() != DialogResult.Cancel)
                {
                    TPITRMod1.strITRFile = objSaveFile.FileName;
                    // Any existing file at the chosen path is deleted first, so GenerateJson
                    // starts from an absent file.
                    if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                    GenerateJson(TPITRMod1.strITRFile);
                    // Validation runs with argument 1 after generation, while the Validate button
                    // passes 0.
                    CheckJsonFileForValidation(1);
                    string strmsg = "";
                    // Warnings are added to `strmsg` one per line; the box appears only if at
                    // least one was added.
                    if (Conversion.Val(this.txtTotalIncome.Text) > 5000000d)
                        strmsg = "This ITR Applicable if Taxable Income upto Rs. 50 lakh." + Constants.vbCrLf;
                    // `&` evaluates every operand. The interest warning applies to an original
                    // return with no acknowledgement number when both dates are valid. Only the
                    // two-digit month is compared, so 15-07 and 10-08 warn, but the same month in
                    // different years does not.
                    if (Information.IsDate(this.strVerDate) & this.cboReturnType.Text.StartsWith("O") & Operators.CompareString(this.txtAcknowNo.Text.Trim(), "", false) == 0 & Information.IsDate(this.mskFormDate.Text))
                    {
                        if (Operators.CompareString(Strings.Format(Conversions.ToDate(this.strVerDate), "MM"), Strings.Format(Conversions.ToDate(this.mskFormDate.Text), "MM"), false) != 0)
                            strmsg = strmsg + "Interest Calculated upto '" + this.strVerDate + "' and Return file on " + this.mskFormDate.Text + Constants.vbCrLf;
                    }
                    // The 234F warning needs an original return, a return code starting "12-" and
                    // a zero 234F fee. The income threshold is 300000 under the new regime and
                    // 250000 otherwise, so an income of 280000 warns only under the old regime.
                    if (this.blnNewTaxRegime)
                    {
                        if (Operators.CompareString(this.cboReturnType.Text, "Original", false) == 0 & this.cboReturnCode.Text.StartsWith("12-") & Conversion.Val(this.txtTotalIncome.Text) > 300000d & Conversion.Val(this.txtInterest234F.Text) == 0d)
                            strmsg = strmsg + "Return Filed after due date and Fee u/s 234F is not paid." + Constants.vbCrLf;
                    }
                    else if (Operators.CompareString(this.cboReturnType.Text, "Original", false) == 0 & this.cboReturnCode.Text.StartsWith("12-") & Conversion.Val(this.txtTotalIncome.Text) > 250000d & Conversion.Val(this.txtInterest234F.Text) == 0d)
                        strmsg = strmsg + "Return Filed after due date and Fee u/s 234F is not paid." + Constants.vbCrLf;
                    if (Operators.CompareString(this.txtAadharId.Text, "", false) == 0 & Operators.CompareString(this.txtAadharNo.Text, "", false) == 0)
                        strmsg = strmsg + "Part A Personal Information  --  Aadhaar No. not provided" + Constants.vbCrLf;
                    // The row count is narrowed to `short`, and the loop counter is a `short`
                    // local that hides the form field `i`.
                    int loopTo = (short)(this.sprSchBA_Sheet1.NonEmptyRowCount - 1);
                    for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
                    {
                        // For each bank row marked "Yes" in column 4, looks up other assessees who
                        // have the same account number (column 2). Single quotes are doubled so
                        // the number stays one SQL literal.
                        if (Operators.CompareString(this.sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", false) == 0)
                        {
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(this.sprSchBA_Sheet1.Cells[i, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                            string strResult;
                            strResult = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                            // A non-empty name from `Getsqlvalue` means the account is also stored
                            // for someone else, and the name is quoted in the warning.
                            if (Operators.CompareString(strResult.ToString(), "", false) != 0)
                                strmsg = strmsg + "Bank A/C entered for Refund Details is also assign to Assessee.'" + strResult.ToString() + "'" + Constants.vbCrLf;
                        }
                    }
                    if (this.sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                    {
                        // Sums column 2 of the TDS-on-salary grid and rounds after each addition.
                        // Rows of 300000 and 200000 give 500000, and a salary total (salary +
                        // perquisites + profits in lieu) of 450000 then adds the mismatch warning.
                        // A salary total at or above the sum adds nothing.
                        long lngTotTDS = 0L;
                        int loopTo1 = (short)(this.sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
                        for (short i = 0; i <= loopTo1; i = (short)unchecked(i + 1))
                            lngTotTDS = (long)Math.Round(lngTotTDS + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16AB_Sheet1.Cells[i, 2].Value)));
                        if (Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalPer.Text) + Conversion.Val(this.txtSalLieu.Text) < lngTotTDS)
                            strmsg = strmsg + "Total Salary in Salary head Rs. " + (Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalPer.Text) + Conversion.Val(this.txtSalLieu.Text)).ToString() + " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." + lngTotTDS.ToString();
                    }
                    // A return code starting "12" combined with "No" in the new-regime combo adds
                    // the old-regime warning.
                    if (this.cboReturnCode.Text.StartsWith("12") & Operators.CompareString(this.cboNewTaxRegime.Text, "No", false) == 0)
                        strmsg += "#.Old Tax Regime not applicable if Return filing after due date.";
                    if (Operators.CompareString(strmsg, "", false) != 0)
                        MessageBox.Show(strmsg, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    this.Cursor = Cursors.Default;
                }
            }
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            // Runs validation on the form data with argument 0, without writing a file.
            CheckJsonFileForValidation(0);
        }

        private void PicImportJson_Click(object sender, EventArgs e)
        {
            try
            {
                var getJsonFileName = new OpenFileDialog
                {
                    DefaultExt = ".json",
                    Filter = "Json File (*.json)|*.json"
                };
                // Cancelling returns before ClearForm, so the current form data stays as it is.
                if (getJsonFileName.ShowDialog() == DialogResult.Cancel)
                    return;
                ClearForm();
                // The label and the visible save button show that the form now holds imported data
                // that can be saved back.
                ImportJSon(getJsonFileName.FileName);
                this.lblFillFrom.Text = "Form Json File";
                this.lblFillFrom.ForeColor = Color.Blue;
                this.btnSaveToComputation.Visible = true;
            }
            catch (Exception ex)
            {
                // Any failure while importing is logged under this method's name and reported
                // through `ClsError`, not rethrown, so the form stays open in whatever state the
                // import reached.
                ProjectData.SetProjectError(ex);
                var rError = ex;
                string argstrMsg = "frmITR1 - PicImportJson_Click()";
                ClsError.LogError(ref argstrMsg);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Each MouseEnter handler sets the hover text of its picture button; the bracketed keys
        /// are only text in these strings.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicGenerateJson, "Generate Json [F6]");
        }

        private void PicImportJson_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicImportJson, "Import Json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // The tooltip shows the save folder, built from `TPITRMod1.DBPath` plus "\ITR".
            this.ToolTip1.SetToolTip(this.PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicValidateData, "Validate Data [F4]");
        }

        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        /// <summary>
        /// Moves the user from a validation message to the field it refers to. Column 1's Tag holds
        /// a control name, and column 0's Tag is the argument for the tab control's SelectTab.
        /// </summary>
        private void sprValidation_CellClick(object sender, CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(this.sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                var argindexName = this.ITRTab;
                string argmethodName = "SelectTab";
                Cell tabCell = this.sprValidation_Sheet1.Cells[e.Row, 0];
                object[] args = new object[] { tabCell.Tag };
                bool[] argCopyBack = new bool[] { true };
                // SelectTab is called by late binding with copy-back, so if the call changes the
                // argument, the changed value is written back into the cell's Tag.
                NewLateBinding.LateCall(argindexName, null, argmethodName, args, null, null, argCopyBack, true);
                if (argCopyBack[0])
                {
                    tabCell.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(args[0]));
                }
                string ctlName = Conversions.ToString(this.sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                // Searches the whole control tree by name, including nested containers, and
                // focuses the first match.
                var setfocusctl = this.Controls.Find(ctlName, true).FirstOrDefault();
                setfocusctl.Focus();
            }
        }

        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            // When the grid reports that the user is moving forward past its end, one row is added
            // so entry can continue.
            if (e.AdvanceNext)
            {
                var argsender = this.sprSchBA_Sheet1;
                argsender.RowCount += 1;
            }
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // The checkbox chooses between the upload form inside the program and
            // `TPITRMod1.DITLogin`.
            if (this.ChkuploadITR.Checked)
            {
                MyProject.Forms.frmOnlineUploadReturn.Show();
                MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
                TPITRMod1.DITLogin();
        }

        /// <summary>
        /// Rebuilds the four 80GA donation totals from scratch: each is reset to 0, then columns 7
        /// (cash), 8 (other), 9 (total) and 10 (eligible) are added over the non-empty rows. For
        /// example, cash of 1000 and 500 in two rows gives 1500.
        /// </summary>
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationA.Text = Conversions.ToString(0);
            this.txtELgAmtDonationA.Text = Conversions.ToString(0);
            this.txtCashDonationA.Text = Conversions.ToString(0);
            this.txtOthDonationA.Text = Conversions.ToString(0);
            int loopTo = (short)(this.spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
            {
                // Each step reads the running total back from its text box with `Val` and adds the
                // cell value with late-bound addition.
                this.txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationA.Text), this.spr80GA_Sheet1.Cells[i, 7].Value));
                this.txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationA.Text), this.spr80GA_Sheet1.Cells[i, 8].Value));
                this.txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationA.Text), this.spr80GA_Sheet1.Cells[i, 9].Value));
                this.txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationA.Text), this.spr80GA_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // Sets the edited row's total column 9 to cash (column 7) plus other (column 8), so
            // 2000 and 3000 give 5000. `Val` turns an empty cell into 0. The Change handler then
            // adds column 9 into the donation total.
            this.spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.spr80GA_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as the target for the Preview menu, which reports nothing to print
            // until some grid has set it.
            TPITRMod1.activeSpread = this.spr80GA;
        }

        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strFooter = default;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // The print header joins the assessee name, AY and return form with "/n" breaks,
            // followed by the Tag of whichever control has focus when the menu is used.
            string strOfficeHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 " + "/n /n", this.ActiveControl.Tag), "/n"));
            string argname = TPITRMod1.activeSpread.Name;
            // Chooses a footer by grid name. A name not listed here prints nothing.
            switch (argname ?? "")
            {
                case "sprTDS16AB":
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        break;
                    }

                case "sprTxPayment":
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        break;
                    }

                case "sprTDS16A":
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        break;
                    }

                case "spr80GA":
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        break;
                    }

                // The 80GB, 80GC and 80GD grids print only when their eligible total is above 0.
                case "spr80GB":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        }
                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        }
                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0d)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        }
                        break;
                    }

                // The bank schedule prints only if it has rows, and with no footer, since
                // `strFooter` is still its default of null.
                case "sprSchBA":
                    {
                        if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strOfficeHeader, strFooter);
                        break;
                    }
            }
        }
    }
}
