/*
 * Handles the ITR-3U JSON export for the current assessee and then runs a set of consistency
 * checks on the data already entered in the form. The click handler first applies the
 * assessment-year, licence and revision-count gates, then asks for a file path, deletes any
 * existing file there and calls GenerateJSon followed by CheckJsonFileForValidation. After the
 * file is written, it reads the spreadsheet grids and text boxes, appends one warning line per
 * failed rule to a single message string, and shows that string once at the end. Any exception is
 * logged through ClsError rather than rethrown.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Warnings found after generation never cancel the export, because the JSON is written
        /// before any of the checks run; they only inform the user through one dialog.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {
            // Scratch number reused for unrelated jobs in turn: the movable-asset total, then a
            // flag for a business activity code, then the cap for the Schedule BP Sr.No.5 check.
            double mobablevalue = 0d;
            try
            {
                // The year test is a string comparison, so "2026-27" and any later year of the
                // same format reach OldITRMsg, while "2025-26" sorts lower and skips it.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    // When OldITRMsg returns true, the handler stops before any dialog or file
                    // work.
                    if (TPITRMod1.OldITRMsg())
                    {
                        return;
                    }
                }


                if (!Connect.CheckFreeLicense(cboReturnCode.Text)) return;
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                // The stored Revision is parsed with Val and rounded, so a value of 11 stops
                // generation here while 10 still lets it continue.
                if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Software Co. - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // Cleared before the save dialog opens, so the flag is already false if the user
                // cancels.
                blnSaveReturn = false;
                var dlgSaveFile = new System.Windows.Forms.SaveFileDialog();
                // The dialog starts in the configured folder only when an option row with KeyName
                // 'XMLFolder' exists and its path exists on disk; otherwise the dialog's default
                // folder is used.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    dlgSaveFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                dlgSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                dlgSaveFile.FilterIndex = 0;
                // The suggested name uses the first four characters of strAY, so "2025-26"
                // contributes "2025". ERI mode yields e.g. PAN_ITR-3U_2025_Y_0001 when the
                // accountant box is "Yes" and _N_0001 otherwise; the other branches pick a suffix
                // from the return-type index and, except for index 1, prefix the trimmed assessee
                // name from the first row of dtAssesseeInfo.
                if (chkERI.Checked)
                {
                    // ERICode
                    if (string.Compare(cboAccountant.Text, "Yes") == 0)
                        dlgSaveFile.FileName = txtPAN.Text + "_ITR-3U_" + Strings.Left(TPITRMod1.strAY, 4) + "_Y_0001";
                    else
                        dlgSaveFile.FileName = txtPAN.Text + "_ITR-3U_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                    dlgSaveFile.FileName = txtPAN.Text + "3UR" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 2)
                    dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3UT" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 3)
                    dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3UC" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    dlgSaveFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3U" + Strings.Left(TPITRMod1.strAY, 4);
                // Cancelling ends the handler with no file written and no checks run.
                if (dlgSaveFile.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                strFileName = dlgSaveFile.FileName;
                // Any file already at the chosen path is deleted before GenerateJSon is called
                // with that path.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
                }
                GenerateJSon(strFileName);
                CheckJsonFileForValidation(1);

                // Collects every warning below; lines ending in \r\n start a new line in the
                // dialog, while some messages carry no line break and run into the next one.
                var strMsg = "";
                // Adds up column 1 of every non-empty movable-asset row. With no rows the upper
                // bound is -1 and the loop body never runs; the checked short counter throws past
                // 32767 rows, and the catch block below handles that.
                for (short flx = 0, loopTo = checked((short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1)); flx <= loopTo; flx = checked((short)(flx + 1)))
                    mobablevalue += Conversion.Val(sprSchAlMobable_Sheet1.Cells[flx, 1].Value);
                // All operands use the non-short-circuit &, so every cell and box is read. The
                // warning needs total income above 10,000,000 with no Schedule AL entry, no
                // movable or immovable assets and no AOP rows.
                if (string.Compare(cboScheduleAL.Text, "") == 0 & Conversion.Val(txtScheduleAL.Text) == 0d & mobablevalue == 0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & sprAOPDetails_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000d)
                {
                    strMsg = "* Total Income is greater than 1 cr, but Schedule AL is not filled.\r\n";
                }

                // Check if the bank account is already assigned to any other assessee.
                for (short intRow = 0, loopTo1 = checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo1; intRow = checked((short)(intRow + 1)))
                {
                    // Only refund rows whose column 3 reads "Yes" are looked up. Single quotes in
                    // the account number are doubled so the value stays inside the SQL string
                    // literal, and the current assessee is excluded from the match.
                    if (string.Compare(sprSchBA_Sheet1.Cells[intRow, 3].Text, "Yes") == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[intRow, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                        string strAssesseeName = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        // An empty result means no other assessee has this account; each matching
                        // row adds its own warning.
                        if (string.Compare(strAssesseeName.ToString(), "") != 0)
                        {
                            strMsg = strMsg + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + strAssesseeName.ToString() + "' please check.";
                        }
                    }
                }

                // Applies only to a resident individual with both the enrolment id and the Aadhaar
                // number left blank.
                if (string.Compare(txtAadharId.Text, "") == 0 & string.Compare(txtAadharNo.Text, "") == 0 & string.Compare(cboStatus.Text, "Individual") == 0 & string.Compare(cboResStatus.Text, "Resident") == 0)
                {
                    strMsg = strMsg + "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No.";
                }

                // Reused here as a yes/no flag: it becomes 1 at the first business-activity row
                // whose code cell is exactly "00001", and the loop breaks there.
                mobablevalue = 0d;
                for (short flx = 0, loopTo2 = checked((short)(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)); flx <= loopTo2; flx = checked((short)(flx + 1)))
                {
                    if (string.Compare(sprBusinessActivity_Sheet1.Cells[flx, 0].Text, "00001") == 0)
                    {
                        mobablevalue = 1d;
                        break;
                    }
                }

                // Warns only when the total in balance-sheet cell [27,6], the five cells from rows
                // 84 and 86 to 89, and the activity flag are all zero.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[84, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) == 0d & mobablevalue == 0d)
                {
                    strMsg = strMsg + "* Please ensure that the relevant fields of BS are filled in point no. 6 of ITR if Books of Accounts not maintained.";
                }

                // This check and the next are mutually exclusive, since one needs cell [27,6] to
                // be zero and the other needs it non-zero; between them they flag a P&L filled
                // without a balance sheet, or the reverse.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) != 0d)
                {
                    strMsg = strMsg + "* You have filled Profit & Loss a/c but Balance Sheet is not filled.\r\n";
                }

                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) == 0d)
                {
                    strMsg = strMsg + "* You have filled Balance Sheet  but Profit & Loss a/c is not filled.\r\n";
                }

                // Rows 107 and 111 of the P&L sheet are paired: a non-zero row 111 with a zero row
                // 107 raises this warning, and the next check also fires whenever row 111 is
                // larger.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value) == 0d)
                {
                    strMsg = strMsg + "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered in SrNo 61.\r\n";
                }

                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value))
                {
                    strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61.\r\n";
                }

                if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value))
                {
                    strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 6%.\r\n";
                }

                // Row 110 is compared with the sum of rows 105 and 106; e.g. 900 against 500 + 300
                // = 800 adds the warning.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value))
                {
                    strMsg = strMsg + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 8%.\r\n";
                }

                if (Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) == 0d)
                {
                    strMsg = strMsg + "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered SrNo 62.\r\n";
                }

                // Receipts reduced in Schedule BP (Sr.No. 3 and 5)
                double bpReducedTotal = Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value);
                // The total covers Schedule BP rows 4 to 7 and row 28 in column 5. It warns only
                // when the total is positive and exceeds P&L cell [13,6]; e.g. 40000 + 10000 =
                // 50000 against 45000 fails.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) < bpReducedTotal & bpReducedTotal > 0d)
                {
                    strMsg = strMsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + bpReducedTotal.ToString() + "\r\n";
                }

                // The BP row 5 reduction must not exceed the total annual letable value, and the
                // next check holds the BP row 4 reduction to gross salary in the same way.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalGrossSalary.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule Salary Rs. " + Conversion.Val(txtTotalGrossSalary.Text).ToString() + "\r\n";
                }

                mobablevalue = 0d;
                int loopTo3 = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
                for (i = 4; i <= loopTo3; i = checked(i + 1))
                    mobablevalue += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
                int loopTo4 = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
                for (i = 4; i <= loopTo4; i = checked(i + 1))
                    mobablevalue += Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                mobablevalue = mobablevalue + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                // Skipped when BP row 6 is zero, so a negative capital-gain figure in txtCGC3 does
                // not trigger the warning.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) != 0d)
                {
                    strMsg = strMsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }

                // These audit reminders are added whenever the amount is positive, whatever the
                // audit status chosen elsewhere in the form.
                if (Conversion.Val(txtDividend22e.Text) > 0d)
                {
                    strMsg = strMsg + "* If Audited Return then Sr. No. 1A(ii) of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 36A. \r\n";
                }

                if (Conversion.Val(txtTot562x.Text) > 0d)
                {
                    strMsg = strMsg + "* If Audited Return then Sr. No. 1D of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 29B(b). \r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) > 0d)
                {
                    strMsg = strMsg + "* If Audited Return then Schedule BP Sr.19 of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 22. \r\n";
                }


                // The limit for BP row 7 is the sum of other gross income, race-horse receipts and
                // txtOSTotSI.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text)).ToString() + "\r\n";
                }
                // The cap for BP row 28 includes other allowances only when a salary reduction
                // exists in row 4; e.g. allowances 20000 and EI total 30000 give a cap of 50000
                // instead of 30000.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > 0d) // Gross Salary
                {
                    mobablevalue = Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(txtISchEITotal.Text);
                }
                else
                {
                    mobablevalue = Conversion.Val(txtISchEITotal.Text);
                }
                if (Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > mobablevalue)
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + mobablevalue.ToString() + "\r\n";
                }

                // Fires when trading cell [5,6] exceeds 10,000,001 and neither the 44AB box nor
                // the turnover box is "Yes"; the | inside evaluates both comparisons.
                if (Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) > 10000001d && !(string.Compare(cboSec44ABabYesNo.Text, "Yes") == 0 | string.Compare(cboTotalSalesExcOneCr.Text, "Yes") == 0))
                {
                    strMsg = strMsg + "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.";
                }


                // Check that interest is calculated up to the month in which the return is filed.
                if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & string.Compare(txtReceiptNo.Text.Trim(), "") == 0 & Information.IsDate(mskFormDate.Text))
                {
                    // Only the two-digit months are compared, so a verification date of 07/xx
                    // against a form date in August ("07" vs "08") adds the warning, while any two
                    // dates in the same month pass.
                    if (string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
                    {
                        strMsg = strMsg + "* Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text;
                    }
                }

                // The only difference between the two branches is the income threshold for the
                // missing 234F fee: 300000 under the new regime and 250000 otherwise, both for
                // original returns whose code starts with "12-".
                if (blnNewTaxRegime)
                {
                    if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 300000d && Conversion.Val(txtInt234F.Text) == 0d) // Belated
                    {
                        strMsg = strMsg + "* Return Filed after due date and Fee u/s 234F is not paid.";
                    }
                }
                else if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtGrossTotalIncome.Text) > 250000d && Conversion.Val(txtInt234F.Text) == 0d) // Belated
                {
                    strMsg = strMsg + "* Return Filed after due date and Fee u/s 234F is not paid.";
                }


                // This prefix test has no hyphen, so any return code starting with "12" is
                // included, and the new-regime box must read exactly "No" for the message.
                if (cboReturnCode.Text.StartsWith("12"))    // Return Filing after due date.
                {
                    if(string.Compare(cboNewTaxRegime.Text, "No") == 0)
                    {
                        strMsg = strMsg + "#.Old Tax Regime not applicable if Return filing after due date.";

                    }
                }


                // All collected warnings appear together in one ShowErrorMessage call; with no
                // warnings no dialog is shown.
                if (string.Compare(strMsg, "") != 0)
                {
                    TPITRMod1.ShowErrorMessage(strMsg);
                }
            }
            catch (Exception ex)
            {
                // The exception is recorded in the VB project error state, logged under a fixed
                // label passed by reference, reported and then cleared, so the handler returns
                // normally after any failure, including one after the file was already written.
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                var ex2 = ex;
                string argFormName = "frmITR3 - PicGenerateXML_Click";
                ClsError.LogError(ref argFormName);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
    }
}
