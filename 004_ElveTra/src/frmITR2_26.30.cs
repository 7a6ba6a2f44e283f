/*
 * Holds part of an ITR-2 return form: event handlers that grow the FarPoint grids, keep the
 * seller-TDS total, load saved or computed data when the return type changes, and run the JSON
 * export, JSON import and print buttons. Generated, saved and imported data all pass through
 * shared routines such as ClearForm, ImportFromJson, FillITRDetails and GenerateJson. Many
 * handlers clear the form before loading, so each fill starts from empty controls. Export writes
 * the JSON file first, validates it, then collects plain-text warnings from the grids and text
 * boxes and shows them in one message.
 */
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Hooks the closing, key and load handlers and sets the working DataTables and deemed-LTCG
        /// amounts to empty or zero, all before InitializeComponent builds the controls.
        /// </summary>
        public frmITR2_26()
        {
            this.FormClosing += this.frmITR2_FormClosing;
            this.KeyDown += this.frmITR2_KeyDown;
            this.Load += this.frmITR2_Load;
            intM = 0;
            dtTaxDetails = new System.Data.DataTable();
            dtAssesseeInfo = new System.Data.DataTable();
            dtSal_89A = new System.Data.DataTable();
            dtLTCG_Improve = new System.Data.DataTable();
            dtESOP = new System.Data.DataTable();
            dblDeemedSecLTCGYesBE = 0d;
            dblDeemedSecLTCGNoAE = 0d;
            InitializeComponent();
        }

        /// <summary>
        /// Writes one message into column 0 of the validation sheet. When IntRowNum is not below
        /// RowCount, the sheet first gets one more row, so callers that number messages 0, 1, 2 in
        /// order always have a row to write into.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (IntRowNum >= sprValidation_Sheet1.RowCount)
                sprValidation_Sheet1.RowCount += 1;
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Jumps from a validation message to the place it refers to. Column 0's Tag holds the tab
        /// to select and column 1's Tag the target control name, so rows whose column 1 Tag
        /// compares equal to "" do nothing.
        /// </summary>
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            System.Windows.Forms.Control x;
            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                // SelectTab is called through late binding so the Tag object is passed as it is.
                // SetSpreadWidth then gets the same Tag converted to a short, so that Tag must
                // hold a whole number.
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
                x = new System.Windows.Forms.Control() { Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag) };
                x.Focus();
                SetSpreadWidth(Conversions.ToShort(sprValidation_Sheet1.Cells[e.Row, 0].Tag));
            }
        }

        /// <summary>
        /// When the user advances forward past the grid, a blank row is inserted right after the
        /// last non-empty row, so entry can go on without sizing the sheet by hand. The next seven
        /// handlers follow the same pattern for their own grids.
        /// </summary>
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// Unlike the schedule grids above, this grid and the 26QB grid grow by raising RowCount,
        /// which appends the row at the very end of the sheet.
        /// </summary>
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOSOther_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS26QB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprTDS26QB_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Rebuilds the seller TDS total after any edit. The box is reset to 0, then column 9 of
        /// rows 0 through NonEmptyRowCount-1 is added to the running value. Example: rows holding
        /// 1500 and 2500 end with the box showing 4000.
        /// </summary>
        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSellerTDS.Text = Conversions.ToString(0);
            for (int x = 0, loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1; x <= loopTo; x++)
                txtSellerTDS.Text = Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[x, 9].Value));
        }

        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            // While blnLoadFormITR is true the handler does nothing, so a change of return type
            // made during form loading triggers no file loading or prompts.
            if (!blnLoadFormITR)
            {
                if ((cboReturnType.Text ?? "") == (Conversions.ToString("Revised") ?? ""))
                {
                    // Dir returns an empty string when no file matches, so a non-empty result
                    // means a saved revised return exists. In that case FillITRDetails runs first
                    // and the saved JSON is then laid over it.
                    if (!((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileRevised) ?? "") == (Conversions.ToString("") ?? "")))
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Conversions.ToString(Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR."+ "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "TaxPro IT")) == Conversions.ToString((int)Microsoft.VisualBasic.MsgBoxResult.Yes))
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    // Whatever path ran above, a revised return gets return code 17 and the
                    // acknowledgement number and date held in strAckNo and strAckDate.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if ((cboReturnType.Text ?? "") == (Conversions.ToString("Rectification") ?? ""))
                {
                    // Rectification first shows an explanatory message, then follows the same
                    // saved-file-or-computation choice using the intimation file with suffix I.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record" +
                     ", in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (!((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileIntimation) ?? "") == (Conversions.ToString("") ?? "")))
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else if (Conversions.ToString(Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "TaxPro IT")) == Conversions.ToString((int)Microsoft.VisualBasic.MsgBoxResult.Yes))
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                        ClearForm();
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    // Rectification sets no return code, only the acknowledgement number and date.
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if ((cboReturnType.Text ?? "") == (Conversions.ToString("Defective Return u/s139(9)") ?? ""))
                {
                    // A defective return looks for the file with suffix D and, after the same
                    // choice, is given return code 18.
                    if (!((Microsoft.VisualBasic.FileSystem.Dir(streReturnFileDefective) ?? "") == (Conversions.ToString("") ?? "")))
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Conversions.ToString(Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR." + "Do You want to fill Data from computation?", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "TaxPro IT")) == Conversions.ToString((int)Microsoft.VisualBasic.MsgBoxResult.Yes))
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (!((Microsoft.VisualBasic.FileSystem.Dir(streReturnFile) ?? "") == (Conversions.ToString("") ?? "")))
                {
                    ClearForm();
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = System.Drawing.Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                }
            }
        }

        /// <summary>
        /// Rebuilds the return from the computation database. The form is cleared and the 87A
        /// rebate recalculation flag reset before FillFromDataBase_Bank_Sal_HP_OS fills it. The two
        /// regime combo boxes are disabled so the regime comes from the computation. The wait
        /// cursor is restored at the end.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, System.EventArgs e)
        {
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            ClearForm();
            blnRecalculate87ARebate = false;
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            FillFromDataBase_Bank_Sal_HP_OS();
            txtReceiptNo.Text = strAckNo;
            // The acknowledgement date is copied only when it parses as a date, so a blank or
            // malformed strAckDate leaves the masked box unchanged.
            if (Microsoft.VisualBasic.Information.IsDate(strAckDate) == true)
            {
                mskRetDate.Text = strAckDate;
            }

            this.Cursor = System.Windows.Forms.Cursors.Default;
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
        }

        private void PicGenerateJson_Click(object sender, System.EventArgs e)
        {
            try
            {
                // The Revision column of DatabaseVersion works as a generation counter. A rounded
                // value above 10 stops the export with a message, and a false license check on the
                // return code stops it silently.
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                if (Conversions.ToInteger(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
                {
                    System.Windows.Forms.MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Tax Software Ltd - 0000-0000000 ", "TaxPro IT", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    return;
                }

                if (!Connect.CheckFreeLicense(Conversions.ToString(cboReturnCode.Text)))
                {
                    return;
                }

                blnSaveReturn = false;
                var dlgsave = new System.Windows.Forms.SaveFileDialog();
                {
                    // The save dialog starts in the folder stored under KeyName 'XMLFolder' in the
                    // options table, but only when that row exists and the folder is on disk.
                    if (TPITRMod1.dtOption.Rows.Count > 0)
                    {
                        if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                        {
                            if ((System.IO.Directory.Exists(Conversions.ToString(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"]))))
                            {
                                dlgsave.InitialDirectory = Conversions.ToString(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"]);
                            }
                        }
                    }

                    dlgsave.Filter = "JSon files (*.json)|*.json|All files (*.*)|*.*";
                    dlgsave.FilterIndex = 0;
                    // The proposed file name depends on the mode. With ERI checked it is
                    // PAN_ITR-2_<year>_N_0001. Otherwise it is assessee name_PAN_ITR-2_ plus R, T
                    // or C for return-type indexes 1 to 3, and nothing for any other index. The
                    // year is the first four characters of strAY, so "2024-25" gives 2024.
                    if (chkERI.Checked == true)
                    {
                        dlgsave.FileName = txtPAN.Text + "_ITR-2_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                    }
                    else if (cboReturnType.SelectedIndex == 1)
                    {
                        dlgsave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-2_R" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 2)
                    {
                        dlgsave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-2_T" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 3)
                    {
                        dlgsave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-2_C" + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else
                    {
                        dlgsave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-2_" + Strings.Left(TPITRMod1.strAY, 4);
                    }

                    if (dlgsave.ShowDialog() == System.Windows.Forms.DialogResult.Cancel)
                        return;
                    TPITRMod1.strITRFile = dlgsave.FileName;
                    // An existing file at the chosen path is deleted before GenerateJson writes
                    // it. CheckJsonFileForValidation(1) then checks the written file before the
                    // softer warnings below are collected.
                    if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                    {
                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                    }

                    GenerateJson(dlgsave.FileName);
                    CheckJsonFileForValidation(1);
                    string strMsg = "";
                    double Val1 = default;
                    // Totals column 1 of the AL grid. A Schedule AL warning is raised only when
                    // this total, txtScheduleAL and the immovable-asset rows are all empty and
                    // total income exceeds 10,000,000.
                    for (short x = 0, loopTo = (short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1); x <= loopTo; x = (short)(x + 1))
                        Val1 = Val1 + Conversion.Val(sprSchAL17_Sheet1.Cells[x, 1].Value);
                    if (Conversion.Val(txtScheduleAL.Text) == 0d & Val1 == 0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000d)
                    {
                        strMsg = strMsg + "#. Total Income is greater than 1 cr, but Schedule AL is not Fill.\r\n";
                    }

                    // For an original return with no receipt number, only the month parts of the
                    // interest date and the filing date are compared. For example, 10-Jul and
                    // 31-Jul raise no warning, while 31-Jul and 02-Aug do.
                    if (Microsoft.VisualBasic.Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & (txtReceiptNo.Text.Trim() ?? "") == (Conversions.ToString("") ?? "") & Microsoft.VisualBasic.Information.IsDate(mskFormDate.Text))
                    {
                        if ((Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(strVerDate), "MM") ?? "") != (Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM") ?? ""))
                        {
                            strMsg = strMsg + "#. Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
                        }
                    }

                    // The late-fee warning for a return code starting with "12-" and no 234F
                    // amount uses a gross total income threshold of 400000 under the new regime
                    // and 250000 otherwise.
                    if (blnNewTaxRegime)
                    {
                        if ((cboReturnType.Text ?? "") == (Conversions.ToString("Original") ?? "") & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 400000d & Conversion.Val(txtInt234F.Text) == 0d)
                        {
                            strMsg += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                        }
                    }
                    else if ((cboReturnType.Text ?? "") == (Conversions.ToString("Original") ?? "") & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 250000d & Conversion.Val(txtInt234F.Text) == 0d)
                    {
                        strMsg += "#. Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                    }

                    // For each refund account marked "Yes" in column 3, the account number in
                    // column 2 is looked up for any other assessee. Quotes in it are doubled
                    // before it goes into the SQL text, and any name found is named in the
                    // warning.
                    for (short x = 0, loopTo = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); x <= loopTo; x = (short)(x + 1))
                    {
                        if ((sprSchBA_Sheet1.Cells[x, 3].Text ?? "") == (Conversions.ToString("Yes") ?? ""))
                        {
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[x, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                            string strName = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                            if ((strName.ToString() ?? "") != (Conversions.ToString("") ?? ""))
                            {
                                strMsg = strMsg + "#. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + strName.ToString() + "' please check.";
                            }
                        }
                    }

                    // Each capital gains check pairs two fixed cells in column 4. It warns when
                    // the cost cell holds an amount but the matching full-value-of-consideration
                    // cell is zero.
                    if (Conversion.Val(sprSTCG_Sheet1.Cells[7, 4].Value) > 0d & Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) == 0d)
                    {
                        strMsg = strMsg + "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration " + " is zero but Cost of acquisition are entered.";
                    }

                    if (Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) > 0d & Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value) == 0d)
                    {
                        strMsg = strMsg + "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration " + " is zero but Cost of acquisition are entered.";
                    }

                    if (Conversion.Val(sprLTCGLand_Sheet1.Cells[10, 4].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[4, 4].Value) == 0d)
                    {
                        strMsg = strMsg + "#.In Schedule CG (LTCG), Full Value of Consideration " + " is zero but Cost of acquisition are entered.";
                    }

                    if (Conversion.Val(sprLTCG_Sheet1.Cells[6, 4].Value) > 0d & Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) == 0d)
                    {
                        strMsg = strMsg + "#.In Schedule CG (LTCG), Full Value of Consideration " + " is zero but Cost of acquisition are entered.";
                    }

                    if (Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) > 0d & Conversion.Val(sprLTCG_Sheet1.Cells[11, 4].Value) == 0d)
                    {
                        strMsg = strMsg + "#.In Schedule CG (LTCG), Full Value of Consideration " + " is zero but Cost of acquisition are entered.";
                    }

                    // Warns when the gross salary in Schedule S is below the chargeable salary
                    // entered from TDS details, but only when that chargeable amount is positive.
                    if (Conversion.Val(txtTotalGrossSalary.Text) < Conversion.Val(txtIncChargableSal.Text) & Conversion.Val(txtIncChargableSal.Text) > 0d)
                    {
                        strMsg = strMsg + "Amount of salary disclosed in Schedule S(Salary Details) (" + txtTotalGrossSalary.Text + ") is less than Salary reported in Schedule TDS1. (" + Conversion.Val(txtIncChargableSal.Text) + ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details).";
                    }

                    if (cboReturnCode.Text.StartsWith("12") & (cboNewTaxRegime.Text ?? "") == (Conversions.ToString("No") ?? ""))
                    {
                        strMsg += "#.Old Tax Regime not applicable if Return filing after due date.";
                    }

                    // All warnings are joined into one string and shown together only when at
                    // least one was added. The JSON file has already been written by this point.
                    if ((strMsg ?? "") != (Conversions.ToString("") ?? ""))
                    {
                        TPITRMod1.ShowErrorMessage(strMsg);
                    }
                }
            }
            catch (Exception ex)
            {
                // Any exception during export is logged under a fixed label and reported, and the
                // handler then returns normally.
                ProjectData.SetProjectError(ex);
                var strErrorMessage = "frmITR2 - PicGenerateXML_Click";
                ClsError.LogError(ref strErrorMessage);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Loads a return from a chosen JSON file. Cancelling changes nothing, and otherwise the
        /// form is cleared first so values from the earlier data are not left mixed with the
        /// imported ones.
        /// </summary>
        private void PicImportXML_Click(object sender, System.EventArgs e)
        {
            try
            {
                var dlgOpen = new System.Windows.Forms.OpenFileDialog();
                {
                    dlgOpen.DefaultExt = ".Json";
                    dlgOpen.Filter = "Json File (*.Json)|*.Json";
                    if (dlgOpen.ShowDialog() == System.Windows.Forms.DialogResult.Cancel)
                        return;
                    ClearForm();
                    ImportFromJson(dlgOpen.FileName);
                    lblFillFrom.Text = "Filled From Json File";
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var strErrorMessage = "frmITR3 - PicImportXML_Click";
                ClsError.LogError(ref strErrorMessage);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Converts n to Roman numerals, upper case when bytCase is 1 and lower case otherwise.
        /// Zero gives "0", and a negative n gets a leading minus. Each pass takes the lowest
        /// decimal digit and uses the numerals at position i, i+1 and i+2 of the seven-letter
        /// string for the units, tens and hundreds places. Whatever remains becomes leading M's.
        /// Example: 1994 gives IV, then XC, then CM, and one M, so MCMXCIV.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRomanRet = default;
            {
                if (n == 0)
                {
                    FormatRomanRet = "0";
                }
                else
                {
                    string strNumerals;
                    if (bytCase == 1)
                    {
                        strNumerals = "IVXLCDM";
                    }
                    else
                    {
                        strNumerals = "ivxlcdm";
                    }

                    string strRoman;
                    int lngNumber;
                    short i, iDigit;
                    lngNumber = Math.Abs(n);
                    strRoman = "";
                    i = 1;
                    do
                    {
                        iDigit = (short)(lngNumber % 10);
                        lngNumber = lngNumber / 10;
                        switch (iDigit)
                        {
                            case var @case when 0 <= @case && @case <= 3:
                                {
                                    // Digits 0 to 3 prepend that many copies of the place's
                                    // one-numeral, and 0 prepends nothing.
                                    strRoman = strRoman.PadLeft(iDigit + Strings.Len(strRoman), Conversions.ToChar(Strings.Mid(strNumerals, i, 1)));
                                    break;
                                }

                            case 4:
                                {
                                    strRoman = Strings.Mid(strNumerals, i, 2) + strRoman;
                                    break;
                                }

                            case var case1 when 5 <= case1 && case1 <= 8:
                                {
                                    // Digits 5 to 8 prepend the five-numeral followed by iDigit-5
                                    // one-numerals. For example, 7 in the units place gives VII.
                                    strRoman = Strings.Mid(strNumerals, i + 1, 1) + strRoman.PadLeft(iDigit - 5 + Strings.Len(strRoman), Conversions.ToChar(Strings.Mid(strNumerals, i, 1)));
                                    break;
                                }

                            case 9:
                                {
                                    strRoman = Strings.Mid(strNumerals, i, 1) + Strings.Mid(strNumerals, i + 2, 1) + strRoman;
                                    break;
                                }
                        }

                        // i moves by 2 to step from units to tens to hundreds and the loop stops
                        // after three passes. Any higher value left in lngNumber is written as M's
                        // of count lngNumber.
                        i = (short)(i + 2);
                    }
                    while (!(i > 5));
                    strRoman = strRoman.PadLeft(lngNumber + Strings.Len(strRoman), 'M');
                    if (n < 0)
                    {
                        strRoman = "-" + strRoman;
                    }

                    FormatRomanRet = strRoman;
                }

                return FormatRomanRet;
            }
        }

        /// <summary>
        /// The ITR-V document is produced only after a PAN has been entered, and the wait cursor is
        /// shown while ITR_V_Word runs.
        /// </summary>
        private void PicPrint_Click(object sender, System.EventArgs e)
        {
            if ((txtPAN.Text ?? "") == (Conversions.ToString("") ?? ""))
            {
                Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                return;
            }

            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            ITR_V_Word();
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }
    }
}
