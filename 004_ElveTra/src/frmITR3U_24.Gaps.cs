/*
 * Builds the ITR-3U json file and checks it before filing, keeps the form's running totals in step
 * with its grids, and ties controls to their handlers. On generation the click handler passes a
 * version gate, a licence gate and a usage-count gate, builds a file name from the PAN, return
 * type and assessment year, and writes the file through GenerateJSon. It then runs a chain of
 * cross-schedule checks that each append a warning to one message, shown once at the end. Grid
 * change handlers clear a total and rebuild it from the grid's non-empty rows, and the trading
 * handler passes its result on to sprPLAccount_Change. Control properties detach a handler from
 * the old control before attaching it to the new one.
 */
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using ElveTra;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Interactive;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;

// Members that the files of frmITR3U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR3U_24
    {

        /// <summary>
        /// Runs when the generate button is clicked. It returns without writing a file if OldITRMsg
        /// stops it, if the licence check fails, if the stored revision count is above 10, or if
        /// the save dialog is cancelled. The warnings are worked out only after the file has been
        /// written, so they advise the user but never block the file. Any exception is logged
        /// through ClsError and is not rethrown, so the click ends quietly after the error report.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {
            // Scratch accumulator that is reused by several unrelated checks: first the
            // movable-asset total, then a found/not-found flag for business code 00001, then a
            // capital-gain sum, and last the Schedule EI limit. Later checks reset it or assign it
            // before reading it.
            double mobablevalue = 0d;
            try
            {
                // Compares the assessment years as text. This orders them correctly while both
                // keep the fixed "YYYY-YY" shape, so "2027-28" >= "2026-27" is true and "2025-26"
                // is not.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    // A true result stops generation before any dialog opens or any file is
                    // touched.
                    if (TPITRMod1.OldITRMsg())
                    {
                        return;
                    }
                }


                // The licence check is keyed on the text of the return-code combo. A false result
                // ends the click at once.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text)) return;
                TPITRMod1.strsql = "Select Revision from DatabaseVersion";
                // The revision value is read as a number and rounded. A stored "11" blocks
                // generation and "10" lets it pass. Conversion.Val turns non-numeric text into 0,
                // so such text also passes.
                if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Software Co. - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // Cleared at the start of each generation. Nothing later in this method sets it
                // again.
                blnSaveReturn = false;
                var dlgSaveFile = new System.Windows.Forms.SaveFileDialog();
                // The stored XMLFolder is used as the starting folder only when the options table
                // has rows, the key is present and the folder exists on disk. Otherwise the dialog
                // keeps its default folder.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    dlgSaveFile.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                dlgSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                dlgSaveFile.FilterIndex = 0;
                // The suggested file name depends on the mode. ERI mode gives
                // PAN_ITR-3U_YYYY_Y_0001 or _N_0001, chosen by the accountant combo. Return-type
                // indexes 1, 2 and 3 add R, T or C after "3U". For strAY "2025-26" the year part
                // is "2025". Every branch except ERI and index 1 puts the trimmed name from row 0
                // of dtAssesseeInfo in front, so an empty table throws and the click ends in the
                // catch block.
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
                // Cancelling returns before any existing file is deleted.
                if (dlgSaveFile.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                strFileName = dlgSaveFile.FileName;
                // An existing file of the same name is deleted first, so the generator writes a
                // fresh file. If the delete fails, for example because the file is open elsewhere,
                // the click moves to the catch block and no json is written.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
                }
                // Writes the json file first and then validates it with argument 1. Both calls
                // finish before any warning below is worked out.
                GenerateJSon(strFileName);
                CheckJsonFileForValidation(1);

                // Collects every warning, so the user sees all failed checks in one dialog instead
                // of stopping at the first.
                var strMsg = "";
                // Adds up column 1 of the movable-asset grid over its non-empty rows. The checked
                // cast to short throws OverflowException if the row count goes past the range of
                // short, and that exception is caught below.
                for (short flx = 0, loopTo = checked((short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1)); flx <= loopTo; flx = checked((short)(flx + 1)))
                    mobablevalue += Conversion.Val(sprSchAlMobable_Sheet1.Cells[flx, 1].Value);
                // Warns when total income is above 10,000,000 and every Schedule AL input is empty
                // or zero. For example, a balance total income of 12,500,000 with no combo choice,
                // no AL amount, no movable assets, no immovable rows and no AOP rows gives the
                // warning. An income of exactly 10,000,000 does not.
                if (string.Compare(cboScheduleAL.Text, "") == 0 & Conversion.Val(txtScheduleAL.Text) == 0d & mobablevalue == 0d & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & sprAOPDetails_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000d)
                {
                    strMsg = "* Total Income is greater than 1 cr, but Schedule AL is not filled.\r\n";
                }

                // Check if the bank account is already assigned to any other assessee.
                for (short intRow = 0, loopTo1 = checked((short)(sprSchBA_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo1; intRow = checked((short)(intRow + 1)))
                {
                    if (string.Compare(sprSchBA_Sheet1.Cells[intRow, 3].Text, "Yes") == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[intRow, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                        string strAssesseeName = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        // An empty result means no other assessee uses the account, so nothing is
                        // added.
                        if (string.Compare(strAssesseeName.ToString(), "") != 0)
                        {
                            strMsg = strMsg + "#. Bank A/C entered for Refund Details is also assign to Assessee.'" + strAssesseeName.ToString() + "' please check.";
                        }
                    }
                }

                // Applies only to a resident individual, and only when both the Aadhaar enrolment
                // ID and the Aadhaar number are blank. Filling in either one clears the warning.
                if (string.Compare(txtAadharId.Text, "") == 0 & string.Compare(txtAadharNo.Text, "") == 0 & string.Compare(cboStatus.Text, "Individual") == 0 & string.Compare(cboResStatus.Text, "Resident") == 0)
                {
                    strMsg = strMsg + "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No.";
                }

                // Reused here as a flag: it becomes 1 at the first business-activity row whose
                // column 0 text is exactly "00001", and the loop stops there.
                mobablevalue = 0d;
                for (short flx = 0, loopTo2 = checked((short)(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)); flx <= loopTo2; flx = checked((short)(flx + 1)))
                {
                    if (string.Compare(sprBusinessActivity_Sheet1.Cells[flx, 0].Text, "00001") == 0)
                    {
                        mobablevalue = 1d;
                        break;
                    }
                }

                // Warns only when the fixed Balance Sheet cells in column 6 (rows 27, 84 and 86 to
                // 89) are all zero and no activity row has code 00001. These row indexes are
                // hard-coded, so inserting rows into the sheet layout changes which figures are
                // tested.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[84, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) == 0d & mobablevalue == 0d)
                {
                    strMsg = strMsg + "* Please ensure that the relevant fields of BS are filled in point no. 6 of ITR if Books of Accounts not maintained.";
                }

                // Balance Sheet row 27 and P&L row 14 are compared as a pair. A warning comes only
                // when one is zero and the other is not. Both zero or both filled passes this
                // check and the next.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) == 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) != 0d)
                {
                    strMsg = strMsg + "* You have filled Profit & Loss a/c but Balance Sheet is not filled.\r\n";
                }

                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value) != 0d & Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) == 0d)
                {
                    strMsg = strMsg + "* You have filled Balance Sheet  but Profit & Loss a/c is not filled.\r\n";
                }

                // Each of the following checks pairs fixed P&L rows in column 6: 111 against 107,
                // 109 against 104, 110 against 105 plus 106, and 117 against 116. The tests use
                // strict "greater than", so equal amounts pass.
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

                // The 8% check compares against the sum of two receipt rows. For example, row 110
                // at 90,000 against 50,000 + 30,000 = 80,000 adds the warning, while 80,000
                // against 80,000 does not.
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
                // Warns when the P&L income in row 13 is less than the total reduced in Schedule
                // BP, and only when that total is positive. For example, BP reductions of 40,000
                // and 10,000 give 50,000; a P&L figure of 45,000 then adds the warning.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) < bpReducedTotal & bpReducedTotal > 0d)
                {
                    strMsg = strMsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + bpReducedTotal.ToString() + "\r\n";
                }

                // The amount reduced for house property in BP row 5 must not be larger than the
                // annual letable value offered in Schedule HP.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n";
                }

                // The amount reduced for salary in BP row 4 must not be larger than the gross
                // salary offered in Schedule Salary.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalGrossSalary.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule Salary Rs. " + Conversion.Val(txtTotalGrossSalary.Text).ToString() + "\r\n";
                }

                // Adds the capital-gain figures from the land grids (STCG row 12 and LTCG row 13,
                // from column 4 through the last non-empty column), the fixed STCG and LTCG cells
                // in column 4, and rows of the DPM and DOA grids. The loops use the form-level
                // field i, so they overwrite its value.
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
                // The capital gain reduced in BP row 6 is checked against txtCGC3. The check runs
                // only when that amount is non-zero and larger.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) != 0d)
                {
                    strMsg = strMsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }

                // These three audit reminders are added whenever their amount is positive. The
                // code does not check whether the return is actually audited.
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


                // The other-sources amount reduced in BP row 7 is checked against the sum of gross
                // other income, race-horse receipts and special-rate other-source income.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtReceiptRaceHorse.Text) + Conversion.Val(txtOSTotSI.Text)).ToString() + "\r\n";
                }
                // The Schedule EI limit includes the other-allowance total only when a salary
                // amount was reduced in BP row 4. For example, row 4 at 20,000, allowance 5,000
                // and EI total 12,000 give a limit of 17,000, and a row 28 amount of 18,000 then
                // adds a warning.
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

                // Trading row 5 holds the sales total set by sprTrading_Change. Above 10,000,001,
                // the warning appears unless either the 44AB combo or the "sales above one crore"
                // combo says "Yes". For example, 15,000,000 with both combos at "No" adds the
                // warning.
                if (Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) > 10000001d && !(string.Compare(cboSec44ABabYesNo.Text, "Yes") == 0 | string.Compare(cboTotalSalesExcOneCr.Text, "Yes") == 0))
                {
                    strMsg = strMsg + "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited.";
                }


                // Check that interest is calculated up to the month in which the return is filed.
                if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & string.Compare(txtReceiptNo.Text.Trim(), "") == 0 & Information.IsDate(mskFormDate.Text))
                {
                    if (string.Compare(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM")) != 0)
                    {
                        strMsg = strMsg + "* Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text;
                    }
                }

                // The income threshold for the 234F fee check depends on the regime: 300,000 under
                // the new regime and 250,000 otherwise. A gross total income of 280,000 with no
                // fee entered adds the warning only under the old regime.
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


                // This tests for codes starting with "12", which is wider than the "12-" test
                // above. Any matching code with the old regime selected adds the warning.
                if (cboReturnCode.Text.StartsWith("12"))    // Return Filing after due date.
                {
                    if(string.Compare(cboNewTaxRegime.Text, "No") == 0)
                    {
                        strMsg = strMsg + "#.Old Tax Regime not applicable if Return filing after due date.";

                    }
                }


                // The dialog appears only if at least one check added text. The json file has
                // already been written either way.
                if (string.Compare(strMsg, "") != 0)
                {
                    TPITRMod1.ShowErrorMessage(strMsg);
                }
            }
            catch (Exception ex)
            {
                // Records the exception in the Visual Basic error state, logs it under the given
                // label, shows the report and then clears the state. The label is the text the log
                // shows for this handler.
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                var ex2 = ex;
                string argFormName = "frmITR3 - PicGenerateXML_Click";
                ClsError.LogError(ref argFormName);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// The getter returns the backing field. The setter removes the Click handler from the old
        /// button before storing the new one, so replacing the control moves the subscription
        /// instead of adding a second one. A fresh delegate still removes correctly because
        /// delegates to the same method on the same instance are equal. Setting null only detaches.
        /// The Synchronized attribute locks the form instance for the duration of the set.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= eventHandler;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// A plain holder: setting it stores the combo box and wires no events.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbSal171
        {
            get
            {
                return _grbSal171;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal171 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbSal172
        {
            get
            {
                return _grbSal172;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal172 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbSal173
        {
            get
            {
                return _grbSal173;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal173 = value;
            }
        }

        /// <summary>
        /// A plain holder for the 115F deduction sheet. Code that reads it gets whatever sheet was
        /// last assigned.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1
        {
            get
            {
                return _sprCGDeduction115F_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction115F_Sheet1 = value;
            }
        }

        /// <summary>
        /// Clears the total and then rebuilds it by using the text box as the running sum, since
        /// Val of "" is 0. Column 4 of each non-empty row is added. For example, rows of 100,000
        /// and 50,000 give "150000". Blank or non-numeric cells count as 0.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// Works like the 54B total: it clears the total and adds column 4 of each non-empty 54D
        /// row.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// A plain holder for the other-exempt-income sheet that sprOtherExemptDetails_Change adds
        /// up.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return _sprOtherExemptDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherExemptDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// The setter moves three subscriptions at once (Change, MouseDown and Advance) from the
        /// old spread to the new one. Assigning null removes all three.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal172
        {
            get
            {
                return _sprSal172;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal172_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal172_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal172_Advance);
                if (_sprSal172 != null)
                {
                    _sprSal172.Change -= changeEventHandler;
                    _sprSal172.MouseDown -= mouseEventHandler;
                    _sprSal172.Advance -= advanceEventHandler;
                }

                _sprSal172 = value;
                if (_sprSal172 != null)
                {
                    _sprSal172.Change += changeEventHandler;
                    _sprSal172.MouseDown += mouseEventHandler;
                    _sprSal172.Advance += advanceEventHandler;
                }
            }
        }

        /// <summary>
        /// A plain holder for the sheet of the second salary grid. No handler is tied to the sheet
        /// itself.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1
        {
            get
            {
                return _sprSal172_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal172_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same three-handler move as sprSal172, for the third salary grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal173_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal173_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal173_Advance);
                if (_sprSal173 != null)
                {
                    _sprSal173.Change -= changeEventHandler;
                    _sprSal173.MouseDown -= mouseEventHandler;
                    _sprSal173.Advance -= advanceEventHandler;
                }

                _sprSal173 = value;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change += changeEventHandler;
                    _sprSal173.MouseDown += mouseEventHandler;
                    _sprSal173.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1
        {
            get
            {
                return _sprSal173_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal173_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same three-handler move, for the first salary grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get
            {
                return _sprsal171;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprsal171_Change);
                System.Windows.Forms.MouseEventHandler mouseEventHandler = new System.Windows.Forms.MouseEventHandler(sprsal171_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprsal171_Advance);
                if (_sprsal171 != null)
                {
                    _sprsal171.Change -= changeEventHandler;
                    _sprsal171.MouseDown -= mouseEventHandler;
                    _sprsal171.Advance -= advanceEventHandler;
                }

                _sprsal171 = value;
                if (_sprsal171 != null)
                {
                    _sprsal171.Change += changeEventHandler;
                    _sprsal171.MouseDown += mouseEventHandler;
                    _sprsal171.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1
        {
            get
            {
                return _sprsal171_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprsal171_Sheet1 = value;
            }
        }

        /// <summary>
        /// Editing this deduction box runs txtNetSalary_TextChanged, so the net-salary handler is
        /// rerun through a handler that does not bear this box's name.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDeductionUS16
        {
            get
            {
                return _txtDeductionUS16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtNetSalary_TextChanged);
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged -= eventHandler;
                }

                _txtDeductionUS16 = value;
                if (_txtDeductionUS16 != null)
                {
                    _txtDeductionUS16.TextChanged += eventHandler;
                }
            }
        }
		/// <summary>
		/// A positive amount is copied into txtOtherIncome and set-off cell [13,1], and the loss
		/// cell [0,4] is zeroed. Zero or a negative amount sets other income to 0 and moves the
		/// loss, with its sign flipped, into [0,4]. For example, -12,000 puts "12000" there.
		/// Non-numeric text is read as 0 and takes the second branch.
		/// </summary>
		private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
		{
            if (Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text) > 0)
            {
                txtOtherIncome.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            txtIncSplRate.Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtOSTotSI.Text));
            // Only the positive part of the income is added to the special-rate income. With 5,000
            // special-rate income, an income of -12,000 gives 5,000 and an income of 8,000 gives
            // 13,000.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtOSTotSI.Text), Microsoft.VisualBasic.Interaction.IIf(Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Microsoft.VisualBasic.Conversion.Val(txtIncomeFrmOthSrc.Text))));

		}

        /// <summary>
        /// This box and the term-deposit, savings and other-interest boxes below all share
        /// txtOSbnksaving_TextChanged, so editing any of the four reruns the same recalculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= eventHandler;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= eventHandler;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= eventHandler;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtOSbnksaving_TextChanged);
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= eventHandler;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Wires the allowable Part B deduction box to its own TextChanged handler through the same
        /// detach-then-attach setter.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPartBDeductionAllowable
        {
            get
            {
                return _txtPartBDeductionAllowable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtPartBDeductionAllowable_TextChanged);
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged -= eventHandler;
                }

                _txtPartBDeductionAllowable = value;
                if (_txtPartBDeductionAllowable != null)
                {
                    _txtPartBDeductionAllowable.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// This box is wired to txtSchdSITotal_TextChanged, so a change here reruns the Schedule SI
        /// total handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSITotInc
        {
            get
            {
                return _txtSITotInc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged -= eventHandler;
                }

                _txtSITotInc = value;
                if (_txtSITotInc != null)
                {
                    _txtSITotInc.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// This box and txtSal16iii share txtSal16ia_TextChanged with the 16(ia) box, so a change
        /// in any of them reruns one salary-deduction calculation.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSal16ii
        {
            get
            {
                return _txtSal16ii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal16ia_TextChanged);
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged -= eventHandler;
                }

                _txtSal16ii = value;
                if (_txtSal16ii != null)
                {
                    _txtSal16ii.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iii
        {
            get
            {
                return _txtSal16iii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal16ia_TextChanged);
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged -= eventHandler;
                }

                _txtSal16iii = value;
                if (_txtSal16iii != null)
                {
                    _txtSal16iii.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// The gross salary box and the other-allowance box below share
        /// txtTotalGrossSalary_TextChanged, so editing either one reruns it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary
        {
            get
            {
                return _txtTotalGrossSalary;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtTotalGrossSalary_TextChanged);
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged -= eventHandler;
                }

                _txtTotalGrossSalary = value;
                if (_txtTotalGrossSalary != null)
                {
                    _txtTotalGrossSalary.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherAllowance
        {
            get
            {
                return _txtTotalOtherAllowance;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(txtTotalGrossSalary_TextChanged);
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged -= eventHandler;
                }

                _txtTotalOtherAllowance = value;
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged += eventHandler;
                }
            }
        }



		/// <summary>
		/// Clears the form before loading from the database, so no earlier values stay behind. The
		/// two regime combos are disabled and stay disabled after the fill. The label and colour
		/// change only if the fill finishes without an exception.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				Cursor = Cursors.WaitCursor;
				ClearForm();

				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;

				FillfromDataBase();
				Cursor = Cursors.Default;


				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}

			catch (Exception _ex)
			{
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;

				string strProcName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Needs a PAN before it can print. Without one it shows a message and returns. The wait
		/// cursor is shown only while the Word preview is being built.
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
        /// Unlike the other capital-gain grids, the 54EC total adds column 3. The loop bound is
        /// fixed from the non-empty row count before the loop starts.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            for (int line = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

        /// <summary>
        /// Rebuilds the 54GA total from column 4 of each non-empty row, starting from an empty text
        /// box.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[RCount, 4].Value));
        }

        /// <summary>
        /// Rebuilds the 54G total the same way, from column 4.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[RCount, 4].Value));
        }

		/// <summary>
		/// When the user moves forward, one row is added to the grid, so moving past the last row
		/// gives a new blank row.
		/// </summary>
		private void sprDeduction_Advance(object eventSender, AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				sprDeduction_Sheet1.RowCount = sprDeduction_Sheet1.RowCount + 1;
			}
		}

        /// <summary>
        /// Resets all four totals to "0" and rebuilds them. Column 1 (claimed) adds to the total
        /// deduction. Column 2 (allowable) adds to the allowable total and to either VIAI for 80G,
        /// 80GGA or 80GGC, or VIAII for every other section. So VIAI plus VIAII always equals the
        /// allowable total. For example, 80C claimed and allowed at 150,000, plus 80G claimed at
        /// 20,000 and allowed at 10,000, gives 170,000 claimed, 160,000 allowable, 10,000 in VIAI
        /// and 150,000 in VIAII.
        /// </summary>
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction.Text = 0.ToString();
            txtTotalDeductionAllowable.Text = 0.ToString();
            txtDeductVIAI.Text = 0.ToString();
            txtDeductVIAII.Text = 0.ToString();

            for (int iCount = 0; iCount <= sprDeduction_Sheet1.NonEmptyRowCount - 1; iCount++)
            {
                var deductionSection = sprDeduction_Sheet1.Cells[iCount, 0].Text.Trim();
                // The section text is trimmed and compared case-sensitively, so "80g" falls into
                // VIAII.
                if (deductionSection == "80G" || deductionSection == "80GGA" || deductionSection == "80GGC")
                    txtDeductVIAI.Text = (Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();
                else
                    txtDeductVIAII.Text = (Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();

                txtTotalDeduction.Text = (Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 1].Value)).ToString();

                txtTotalDeductionAllowable.Text = (Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[iCount, 2].Value)).ToString();
            }
        }

		/// <summary>
		/// Sets a note on column 1 of the chosen row according to the section picked. The nested
		/// tests work like a switch on the exact section text. 80U, 80DD and 80DDB also have the
		/// module change the cell type of that row. Any section not listed gets an empty note.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			int row = e.Row;
			SheetView sprDeduction_Sheet = sprDeduction_Sheet1;
			string text = sprDeduction_Sheet.Cells[row, 0].Text;
			if (Operators.CompareString(text, "80CCG", false) != 0)
			{
				if (Operators.CompareString(text, "80DD", false) != 0)
				{
					if (Operators.CompareString(text, "80DDB", false) != 0)
					{
						if (Operators.CompareString(text, "80CCDEmployeeOrSE", false) != 0)
						{
							if (Operators.CompareString(text, "80CCDEmployer", false) != 0)
							{
								if (Operators.CompareString(text, "80U", false) != 0)
								{
									sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
								}
								else
								{
									sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
									string text2 = "80U";
									// The checked cast throws if the row index is larger than
									// short can hold.
									short intRowNum = checked((short)e.Row);
									SheetView sheetView = sprDeduction_Sheet1;
									TPITRMod1.Set80ComboCellTypeText(text2, intRowNum, ref sheetView);
									// A property cannot be passed by ref, so the sheet is copied
									// into a local and then assigned back through the
									// sprDeduction_Sheet1 setter after the call.
									sprDeduction_Sheet1 = sheetView;
								}
							}
							else
							{
								sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
							}
						}
						else
						{
							sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
						}
					}
					else
					{
						sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
						string text3 = "80DDB";
						short intRowNum2 = checked((short)e.Row);
						SheetView sheetView2 = sprDeduction_Sheet1;
						TPITRMod1.Set80ComboCellTypeText(text3, intRowNum2, ref sheetView2);
						sprDeduction_Sheet1 = sheetView2;
					}
				}
				else
				{
					sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
					string text4 = "80DD";
					short intRowNum3 = checked((short)e.Row);
					SheetView sheetView3 = sprDeduction_Sheet1;
					TPITRMod1.Set80ComboCellTypeText(text4, intRowNum3, ref sheetView3);
					sprDeduction_Sheet1 = sheetView3;
				}
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
			}
		}

		/// <summary>
		/// Records this grid in the shared TPITRMod1.activeSpread, so code that uses that field
		/// acts on the grid clicked last.
		/// </summary>
		private void sprDeduction_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprDeduction;
		}

    /// <summary>
    /// Clears the total and adds column 2 of each non-empty row. The short counter is checked, so a
    /// row count past the range of short throws.
    /// </summary>
    private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtOtherExemptIncome.Text = "";
        checked
        {
            short num = (short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(sprOtherExemptDetails_Sheet1.Cells[i, 2].Value));
            }
        }
    }

        /// <summary>
        /// Works out the trading totals in order, each reading totals written earlier in the same
        /// call: row 5 = rows 2 to 4, row 16 = rows 8 to 15, row 17 = rows 5, 6 and 16, row 19 =
        /// rows 17 and 18, row 26 = rows 23 to 25, and row 39 = rows 28 to 38. Moving a line ahead
        /// of the totals it reads would use stale figures. For example, rows 2 to 4 at 500,000,
        /// 20,000 and 0 give 520,000 in row 5, the value the generate check compares with
        /// 10,000,001.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            // Row 41 is row 19 less rows 20, 21, 26, 39 and 40.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // P&L row 0 receives row 41 plus row 43. The P&L handler is then called directly with
            // null arguments so that the P&L totals follow, which means that handler must not read
            // its sender or event arguments.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value));
            sprPLAccount_Change(null, null);
        }


		/// <summary>
		/// Copies the allowable total into the Chapter VI-A box through Val, so "160000" stays as
		/// it is and non-numeric text becomes "0".
		/// </summary>
		private void txtTotalDeductionAllowable_TextChanged(Object eventSender, EventArgs eventArgs)
		{
			this.txtDeductionChapVIA.Text = (Conversion.Val(this.txtTotalDeductionAllowable.Text)).ToString();
		}
    }
}
