/*
 * Windows Forms handlers for the return form's three picture-button actions: generate a JSON
 * return file, import one, and validate the entered data. Generation passes several gates in
 * order: an assessment-year check, a free-use counter read from the DatabaseVersion table, and a
 * license check. It then asks for a save path, calls GenerateJson and
 * CheckXMLFileForValidation(1), and cross-checks values between the form's spreadsheets. Import
 * clears the form before calling ImportFromJson, and Validate calls CheckXMLFileForValidation(0).
 * The handlers share static state in TPITRMod1, mainly strAY, strsql and strITRFile.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Security.Cryptography;
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs the full generation path; any exception, including a missing row in DatabaseVersion
        /// or AssesseeInfo, is caught below, so no partial warnings are shown.
        /// </summary>
        private void PicGenerateXML_Click(object sender, EventArgs e)
        {

            try
            {
                // String comparison of the assessment year, so "2026-27" and later years such as
                // "2027-28" go through OldITRMsg, while "2025-26" skips it.
                if (string.Compare(TPITRMod1.strAY, "2026-27") >= 0)
                {
                    bool oldver = TPITRMod1.OldITRMsg();
                    if (oldver)
                    {
                        return;
                    }
                }

                TPITRMod1.strsql = "Select * from DatabaseVersion";
                // Revision is rounded before the limit test, so a stored 10.4 counts as 10 and is
                // allowed, while 11 blocks generation; Rows[0] requires the table to hold at least
                // one row.
                if (Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
                {
                    MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Software Services Private Limited - 000-0000000 ", "GalreRen IT",
                                                              MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }

                // Generation stops here when CheckFreeLicense returns false for the selected
                // return code.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }

                blnSaveReturn = false;
                var genSave = new SaveFileDialog();
                // The saved XMLFolder option becomes the dialog's starting folder only when the
                // option row exists and that directory is present on disk; otherwise the dialog
                // keeps its default.
                if (TPITRMod1.dtOption.Rows.Count > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                    {
                        if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        {
                            genSave.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                        }
                    }
                }
                genSave.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                genSave.FilterIndex = 0;
                // The default file name is the trimmed assessee name, "_", the PAN text, "5" plus
                // a suffix for the return type, and the first four characters of strAY. For
                // example, index 1 with strAY "2026-27" gives name_PAN5R2026.
                if (cboReturnType.SelectedIndex == 1)
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5D" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    genSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "5" + Strings.Left(TPITRMod1.strAY, 4);
                }
                // Cancelling returns before strITRFile is set, so nothing is written.
                if ((genSave.ShowDialog() == DialogResult.Cancel))
                {
                    return;
                }
                // The chosen path goes both into the shared TPITRMod1 field and straight to
                // GenerateJson; validation runs only after the file has been generated.
                TPITRMod1.strITRFile = genSave.FileName;
                GenerateJson(genSave.FileName);
                CheckXMLFileForValidation(1);


                // Warnings collected from here on do not stop generation, because the JSON has
                // already been written; they are shown together in one message at the end.
                string strMsg = "";
                for (int n = 0; n <= sprSchBA_Sheet1.NonEmptyRowCount - 1; n++)
                {

                    // Only bank rows marked "Yes" in column 3 are checked; their account number in
                    // column 2 is trimmed and its single quotes are doubled before it goes into
                    // the SQL text.
                    if (string.Compare(sprSchBA_Sheet1.Cells[n, 3].Text, "Yes") == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[n, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        string strRetVal = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        // A non-empty result means another assessee has the same account number,
                        // and that assessee's name is added to the warning.
                        if (string.Compare(strRetVal.ToString(), "") != 0)
                        {
                            strMsg = strMsg + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + strRetVal.ToString() + "' please check.";
                        }
                    }
                }
                double totalCYLosses = 0;
                // The bitwise & evaluates all six cells, and the warning is added only when every
                // one of them reads as zero; Conversion.Val turns blank or non-numeric text into
                // 0.
                if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[121, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[124, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[125, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[126, 7].Value) == 0 & Conversion.Val(sprBalanceSheet_Sheet1.Cells[127, 7].Value) == 0)
                {
                    strMsg += "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9).\r\n";
                }
                // Sums only the positive values in rows 2 to 12 of column 6. For example, 500,
                // -200 and 300 give 800.
                for (int s = 2; s <= 12; s++)
                {
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[s, 6].Value) > 0)
                    {
                        totalCYLosses = totalCYLosses + Conversion.Val(sprPLAccount_Sheet1.Cells[s, 6].Value);
                    }
                }
                // Warns when that positive total is below the Schedule BP sum and the second BP
                // sum is above zero. The message shows P&L cell [13,6] rather than the computed
                // total.
                if (totalCYLosses < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) > 0)
                {
                    strMsg = strMsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value)).ToString() + "\r\n";

                }
                // Amounts set against house property in BP row 4 may not exceed the total annual
                // letable value.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n";
                }
                // The same variable is reset and reused here as a running total over capital-gain
                // and depreciation cells.
                totalCYLosses = 0;
                for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    totalCYLosses += Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);
                }
                for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    totalCYLosses += Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);
                }

                totalCYLosses += Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[24, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[40, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[49, 4].Value);
                totalCYLosses += Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value);
                totalCYLosses += Conversion.Val(sprDPM_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, 4].Value);
                totalCYLosses += Conversion.Val(sprDPM_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[4, 3].Value);
                totalCYLosses += Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                totalCYLosses += Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                // BP row 5 is compared with txtCGC3, and the warning needs that BP amount to be
                // positive.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0)
                {
                    strMsg = strMsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }
                // The limit is the sum of txtOtherGrossIncome and txtOSTotSI, but the message
                // quotes only txtOtherGrossIncome.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + Conversion.Val(txtOtherGrossIncome.Text).ToString() + "\r\n";
                }
                // The limit is the exempt income total, minus net agricultural income, plus gross
                // agricultural income.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) > Conversion.Val(txtISchEITotal.Text) - Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtGrossAgri.Text))
                {
                    strMsg = strMsg + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
                }
                // Applies only to an Original return whose return code starts with "12-" and whose
                // 234F fee field reads as zero.
                if (string.Compare(cboReturnType.Text, "Original") == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtInt234F.Text) == 0)
                {
                    strMsg = strMsg + " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }
                totalCYLosses = 0;
                // For this status and sub-status, the member share percentages in column 5 must
                // add up to exactly 100. For example, 40 and 60 pass, while 40 and 50 (90) add the
                // note. With no member rows, the empty-list test and the total of 0 both add the
                // same note.
                if (string.Compare(cboStatus.Text, "AOP/BOI") == 0 && string.Compare(cboSubStatus.Text, "Any Other AOP/BOI") == 0)
                {
                    if (sprMemberInfo_Sheet1.NonEmptyRowCount == 0)
                    {
                        strMsg = strMsg + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                    for (i = 0; i <= sprMemberInfo_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        totalCYLosses = totalCYLosses + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 5].Value);
                    }
                    if (totalCYLosses != 100)
                    {
                        strMsg = strMsg + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                    }
                }
                // All collected warnings appear in a single critical message box, and only when at
                // least one was added.
                if (string.Compare(strMsg, "") != 0)
                {
                    Interaction.MsgBox(strMsg, MsgBoxStyle.Critical);
                }
            }
            catch (Exception ex)
            {

                // The logged label is a fixed handler name; the exception object itself is not
                // passed to LogError.
                string strError = "frmITR5 - PicGenerateXML_Click";
                ClsError.LogError(ref strError);
                ClsError.ReportErrors();
            }
        }

        /// <summary>
        /// Opens only .json files. On any result other than Cancel, ClearForm runs before
        /// ImportFromJson, and the label and the save-to-computation button then mark the form as
        /// filled from a file.
        /// </summary>
        private void PicImportXML_Click(object sender, EventArgs e)
        {
            var genFile = new OpenFileDialog();
            genFile.DefaultExt = ".json";
            genFile.Filter = "json File (*.json)|*.json";
            if ((genFile.ShowDialog() != DialogResult.Cancel))
            {
                ClearForm();
                ImportFromJson(genFile.FileName);
                lblFillFrom.Text = "Form json File";
                lblFillFrom.ForeColor = Color.Blue;
                btnSaveToComputation.Visible = true;
            }
        }

        /// <summary>
        /// Runs the same validation routine as generation, but with argument 0 instead of the 1
        /// used after a file is written.
        /// </summary>
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckXMLFileForValidation(0);
        }
    }
}
