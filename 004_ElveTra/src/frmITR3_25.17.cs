/*
 * Handles the click that exports the ITR-3 return on this form to a JSON file, then checks the
 * entered schedules for mismatches. The handler first passes gates: the assessment-year check, the
 * license check and a stored usage count. It then asks for a target path and calls GenerateJSon
 * and CheckJsonFileForValidation. After that it reads spreadsheet cells, text boxes and combo
 * boxes and appends a warning to one string for each mismatch it finds. The warnings are shown
 * together at the end, and any exception is logged and reported instead of escaping the handler.
 */
using System;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The order matters: gates run first, then the save dialog, file generation and
        /// validation, and only then the cross-schedule warnings. A cancelled dialog or a failed
        /// gate therefore leaves no file written and shows no warnings.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {
            SaveFileDialog dlgFile;
            // Collects every warning in order of the checks. It is also reused in the catch block
            // as the location text passed to the error logger.
            string strErrorTemp = default;
            // Reused for several purposes: the movable-asset total, then a flag for business
            // activity code 00001, then a running capital gains total, and finally the Schedule EI
            // limit.
            double dblSchAL = default;
            try
            {
                // This is a string comparison, so year strings in the same "YYYY-YY" form order by
                // year; for example, "2027-28" compares greater than "2026-27" and brings in the
                // OldITRMsg check.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    if (TPITRMod1.OldITRMsg())
                        return;
                }
                // A false result from the license check for the selected return code ends the
                // handler before any file work.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                    return;
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                // The stored value is parsed with Val and rounded to an int, and export is refused
                // once it is above 10. A non-numeric value parses as 0 and passes.
                if (checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Co - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    return;
                }
                blnSaveReturn = false;
                dlgFile = new SaveFileDialog();
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    // The dialog starts in the configured XML folder only when an option row with
                    // that key exists and the folder is on disk; otherwise the dialog keeps its
                    // own default directory.
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                            dlgFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                    }
                }
                dlgFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                dlgFile.FilterIndex = 0;
                // For e-return intermediary output, the name encodes PAN, form, the first four
                // characters of the assessment year and the accountant flag. For example, PAN
                // ABCDE1234F with year "2025-26" and accountant "Yes" gives
                // ABCDE1234F_ITR-3_2025_Y_0001.
                if (chkERI.Checked == true)
                {
                    if (string.Compare(cboAccountant.Text, "Yes") == 0)
                        dlgFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_Y_0001";
                    else
                        dlgFile.FileName = txtPAN.Text + "_ITR-3_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                    dlgFile.FileName = txtPAN.Text + "3R" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 2)
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3T" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 3)
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3C" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    dlgFile.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "3" + Strings.Left(TPITRMod1.strAY, 4);

                if (dlgFile.ShowDialog() == DialogResult.Cancel)
                    return;
                // Stored in a form field, so other members of the partial class can see the chosen
                // path.
                strFileName = dlgFile.FileName;
                // Any existing file at the chosen path is removed before GenerateJSon writes to
                // it.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
                GenerateJSon(strFileName);
                // The validation call runs right after generation, before the form-level warnings
                // below are built.
                CheckJsonFileForValidation(1);
                strErrorTemp = "";
                // Sums column 1 of the movable-asset sheet. With no non-empty rows, the upper
                // bound is -1 and the loop does not run.
                for (short row = 0; row <= Conversions.ToShort(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1); row++)
                    dblSchAL += Conversion.Val(sprSchAlMobable_Sheet1.Cells[row, 1].Value);
                // Uses non-short-circuit &, so every operand is evaluated. The warning appears
                // only when all Schedule AL inputs are empty or zero and balance total income is
                // above 1.0E+07.
                if (string.Compare(cboScheduleAL.Text, "") == 0 & Conversion.Val(txtScheduleAL.Text) == 0d & dblSchAL == 0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & sprAOPDetails_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 1.0E+07)
                {
                    strErrorTemp = "* Total Income is greater than 1 cr, but Schedule AL is not filled." + (char)13 + (char)10;
                }
                // For each refund bank row marked "Yes" in column 3, the account number in column
                // 2 is looked up against other assessees. Single quotes are doubled so the number
                // fits the SQL literal.
                for (short row = 0; row <= Conversions.ToShort(sprSchBA_Sheet1.NonEmptyRowCount - 1); row++)
                {
                    if (string.Compare(sprSchBA_Sheet1.Cells[row, 3].Text, "Yes") == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[row, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        var dt = Connect.Getsqlvalue(TPITRMod1.strsql);
                        // A non-empty lookup result means another assessee holds the same account,
                        // and the returned name is placed in the warning.
                        if (string.Compare(dt.ToString(), "") != 0)
                            strErrorTemp = strErrorTemp + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + dt + "' please check.";
                    }
                }

                // Applies only to resident individuals and fires only when both Aadhaar fields are
                // empty.
                if (string.Compare(txtAadharId.Text, "") == 0 & string.Compare(txtAadharNo.Text, "") == 0 & string.Compare(cboStatus.Text, "Individual") == 0 & string.Compare(cboResStatus.Text, "Resident") == 0)
                    strErrorTemp = strErrorTemp + @"Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No.";
                dblSchAL = 0d;
                // dblSchAL becomes 1 as soon as any business activity row has code "00001", and
                // the loop stops there.
                for (short row = 0; row <= Conversions.ToShort(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1); row++)
                {
                    if (string.Compare(sprBusinessActivity_Sheet1.Cells[row, 0].Text, "00001") == 0)
                    {
                        dblSchAL = 1;
                        break;
                    }
                }
                // The balance-sheet reminder appears only when the listed balance-sheet cells are
                // all zero and no row had code 00001.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[84, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) == 0d & dblSchAL == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Please ensure that the relevant fields of BS are filled in point no. 6 of ITR if Books of Accounts not maintained.";
                }
                // This check and the next flag a profit and loss account without a balance sheet,
                // or the reverse, using cell [27,6] of the balance sheet against cell [14,6] of
                // the P&L.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) != 0d)
                {
                    strErrorTemp = strErrorTemp + "* You have filled Profit & Loss a/c but Balance Sheet is not filled." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* You have filled Balance Sheet  but Profit & Loss a/c is not filled." + (char)13 + (char)10;
                }
                // The following checks compare pairs of P&L cells in column 6. A later cell holds
                // a profit figure that must not exceed the receipts cell it names; for the 8%
                // case, two receipt cells are added together.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered in SrNo 61." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 6%." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) > Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value))
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 8%." + (char)13 + (char)10;
                }
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) == 0d)
                {
                    strErrorTemp = strErrorTemp + "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered SrNo 62." + (char)13 + (char)10;
                }
                // & binds more loosely than < and >, so this reads as: P&L income is below the
                // Schedule BP reduction sum, and that sum is positive. For example, P&L 50,000
                // against a BP sum of 60,000 adds a warning that quotes both numbers.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > 0d)
                    strErrorTemp = strErrorTemp + @"* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) + @" should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value)) + (char)13 + (char)10;
                // Schedule BP row 5 is the amount reduced for house property. It must not exceed
                // the total annual letable value.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + @"  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + (char)13 + (char)10;
                // Schedule BP row 4 is the salary reduction. It must not exceed total gross
                // salary.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalGrossSalary.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + @"  should be fully offered in Schedule Salary Rs. " + Conversion.Val(txtTotalGrossSalary.Text) + (char)13 + (char)10;
                dblSchAL = 0;

                // i is a member of the partial class rather than a local, so its final value stays
                // after the loop. Each loop scans from column 4 to the sheet's last non-empty
                // column and is skipped when there are fewer than five such columns.
                for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                    dblSchAL += Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
                for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                    dblSchAL += Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
                dblSchAL += Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value);
                dblSchAL += Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[96, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value);
                dblSchAL += Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);
                dblSchAL += Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);
                dblSchAL += Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                dblSchAL += Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);

                // The capital gains reduction in Schedule BP row 6 is checked against txtCGC3 only
                // when it is non-zero.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) != 0d)
                {
                    strErrorTemp = strErrorTemp + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + @" cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + (char)13 + (char)10;
                }

                // These three reminders appear whenever the matching amount is positive. They do
                // not compare anything against an audit report.
                if (Conversion.Val(txtDividend22e.Text) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Sr. No. 1A(ii) of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 36A. " + (char)13 + (char)10;

                if (Conversion.Val(txtTot562x.Text) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Sr. No. 1D of Schedule OS of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 29B(b). " + (char)13 + (char)10;

                if (Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) > 0d)
                    strErrorTemp = strErrorTemp + "* If Audited Return then Schedule BP Sr.19 of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e.,Form 3CD clause 22. " + (char)13 + (char)10;

                // Schedule BP row 7 must not exceed other gross income plus race-horse receipts
                // plus the special-income total of Schedule OS.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text))
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + @"  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text)) + (char)13 + (char)10;
                // The Schedule EI limit includes other allowances only when a salary reduction was
                // made in BP row 4. For example, allowances of 10,000 and an EI total of 40,000
                // give a limit of 50,000, so a row 28 value of 55,000 is flagged.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > 0d)
                    dblSchAL = Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(txtISchEITotal.Text);
                else
                    dblSchAL = Conversion.Val(txtISchEITotal.Text);
                if (Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) > dblSchAL)
                    strErrorTemp = strErrorTemp + @"* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + @"  should be fully offered in Schedule EI Rs. " + dblSchAL + (char)13 + (char)10;


                // The amount in trading cell [5,6] must exceed 10,000,001, and neither audit combo
                // may be "Yes". The | inside the negation evaluates both combo comparisons.
                if (Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) > 10000001d && !(string.Compare(cboSec44ABabYesNo.Text, "Yes") == 0 | string.Compare(cboTotalSalesExcOneCr.Text, "Yes") == 0))
                    strErrorTemp = strErrorTemp + "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.";
                if (Information.IsDate(strVerDate))
                {
                    // Applies to returns whose type starts with "O", with no receipt number and a
                    // valid form date. Only the two-digit month is compared, so a date of 31 July
                    // against 5 August differs ("07" vs "08"), while the same month in different
                    // years matches.
                    if (cboReturnType.Text.StartsWith("O") & string.Compare(txtReceiptNo.Text.Trim(), "") == 0 & Information.IsDate(mskFormDate.Text) && string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
                        strErrorTemp = strErrorTemp + "* Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text;
                }

                // The income threshold for a missing 234F fee depends on the regime: 300,000 under
                // the new regime and 250,000 otherwise. Both paths need an "Original" return whose
                // code starts with "12-".
                if (blnNewTaxRegime)
                {
                    if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 300000d & Conversion.Val(txtInt234F.Text) == 0d)
                        strErrorTemp = strErrorTemp + "* Return Filed after due date and Fee u/s 234F is not paid.";
                }
                else if (string.Compare(cboReturnType.Text, "Original") == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotalIncome.Text) > 250000d & Conversion.Val(txtInt234F.Text) == 0d)
                    strErrorTemp = strErrorTemp + "* Return Filed after due date and Fee u/s 234F is not paid.";

                // This check uses the prefix "12" without the dash, so it matches more codes than
                // the 234F check above.
                if (cboReturnCode.Text.StartsWith("12") & string.Compare(cboNewTaxRegime.Text, "No") == 0)
                    strErrorTemp = strErrorTemp + "#.Old Tax Regime not applicable if Return filing after due date.";
                // All warnings are shown in one message only when at least one was collected. Some
                // entries have no trailing CR/LF, so adjacent messages run together.
                if (string.Compare(strErrorTemp, "") != 0)
                    TPITRMod1.ShowErrorMessage(strErrorTemp);
            }
            catch (Exception exc)
            {
                // Records the exception, logs it under the handler's location string, reports it,
                // and then clears the recorded error state.
                ProjectData.SetProjectError(exc);
                strErrorTemp = "frmITR3 - PicGenerateXML_Click";
                ClsError.LogError(ref strErrorTemp);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }
    }
}
