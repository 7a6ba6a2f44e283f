/*
 * Builds and imports the JSON return for this form, and checks the entered data once the JSON is
 * written. The generate handler first checks a revision count in the database and a licence check
 * for the return code. It then asks for a target path and hands it to GenerateJson and
 * CheckJsonFileForValidation. Finally it gathers advisory warnings from the spreadsheet schedules
 * and text boxes into one message box. The import handler clears the form before loading a chosen
 * JSON file through ImportFromJson.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.Extensions;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Threading.Tasks;
using System.Timers;
using System.Windows.Forms;
using ElveTra.My;
using ElveTra.My.Resources;
using Task = System.Threading.Tasks.Task;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form

    {
        private void PicGenerateJson_Click(object sender, EventArgs e)
        {
            // The query reuses the shared TPITRMod1.strsql buffer, which the refund-account check
            // further down overwrites too.
            TPITRMod1.strsql = "Select * from DatabaseVersion";

            // The Revision column of the first DatabaseVersion row is read as a number and
            // rounded. Any value above 10 stops generation before a dialog opens, so a revision of
            // exactly 10 still passes.
            if (Conversions.ToInteger(Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString()))) > 10)
            {
                MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact BradeVex Private Limited - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            // Everything after this runs only when CheckFreeLicense for the selected return code
            // converts to true; otherwise the click does nothing further and shows no message.
            if (Conversions.ToBoolean(Connect.CheckFreeLicense(cboReturnCode.Text)))
            {
                // The blnSaveReturn flag is cleared before any file is chosen, so it stays false
                // even if the dialog is later cancelled.
                blnSaveReturn = false;

                SaveFileDialog saveFileDialog = new SaveFileDialog();
                // The stored XMLFolder option is used as the start folder only when the options
                // table has rows, the key exists and the folder is present on disk; otherwise the
                // dialog keeps its default location.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                    saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();

                saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                saveFileDialog.FilterIndex = 0;
                // The suggested name is the trimmed assessee name, an underscore, the PAN text, a
                // return-type suffix and the first four characters of strAY. Index 1 adds "6UR", 2
                // adds "6UT", 3 adds "6UC" and any other index adds "6U". For example, name "ABC
                // Ltd", index 1 and strAY "2025-26" give "ABC Ltd_" + PAN + "6UR2025".
                if (cboReturnType.SelectedIndex == 1)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UR" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 2)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UT" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 3)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UC" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6U" + Strings.Left(TPITRMod1.strAY, 4);
                // Any result other than Cancel goes ahead, so the path is taken from the dialog as
                // the user left it.
                if (saveFileDialog.ShowDialog() != DialogResult.Cancel)
                {
                    // The chosen path is stored in the shared strITRFile before the JSON is
                    // written, and CheckJsonFileForValidation(1) runs only after GenerateJson has
                    // been given that path.
                    TPITRMod1.strITRFile = saveFileDialog.FileName;
                    GenerateJson(saveFileDialog.FileName);
                    CheckJsonFileForValidation(1);
                    
                    // S collects every warning line; each rule below appends to it independently
                    // and nothing is shown until the end.
                    string S = "";
                    // The comparisons are exact and case-sensitive, and the chain is exclusive:
                    // the 115BAA, 115BA and 115BAB notes rule each other out. The section 92E note
                    // appears only when the section is none of those three.
                    if (Strings.StrComp(cboSectionCurrAY.Text, "115BAA", CompareMethod.Binary) == 0)
                    {
                        S = S + "* Form 10-IC is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAA of the Income Tax Act,1961." + Constants.vbCrLf;
                    }
                    else if (Strings.StrComp(cboSectionCurrAY.Text, "115BA", CompareMethod.Binary) == 0)
                    {
                        S = S + "* Form 10-IB is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BA of the Income Tax Act,1961." + Constants.vbCrLf;
                    }
                    else if (Strings.StrComp(cboSectionCurrAY.Text, "115BAB", CompareMethod.Binary) == 0)
                    {
                        S = S + "* Form 10-IE is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAB of the Income Tax Act,1961." + Constants.vbCrLf;
                    }
                    else if (chk92E.Checked)
                    {
                        S = S + "* If assessee is liable to audit u/s 92E as per the Income Tax Return, then Form 3CEB is required to be uploaded on or before due date" + Constants.vbCrLf;
                    }

                    // A nonzero value in row 3, column 4 of the long-term capital gains sheet
                    // triggers the slump-sale Form 3CEA reminder.
                    if (Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value) != 0d)
                    {
                        S = S + "* In case assesee is showing capital gain/loss on slump sale basis , form 3CEA is required to be uploaded on or before due date ." + Constants.vbCrLf;
                    }

                    // The Part C note needs both a nonzero deduction and a return code starting
                    // with "12".
                    if ((Conversion.Val(txtDeductVIAII.Text) != 0d) & (cboReturnCode.Text.StartsWith("12")))
                    {
                        S = S + "* Part C - Deduction can be claimed if the return is filed on or before the due date specified u/s 139(1)" + Constants.vbCrLf;
                    }

                    if (Conversion.Val(txtDeduction10A.Text) != 0d)
                    {
                        S = S + "* Deduction u/s 10AA is claimed in the Income Tax Return if Form 56F is filed" + Constants.vbCrLf;
                    }

                    // Any non-empty row in the foreign-source-income sheet triggers the Form 67
                    // reminder, whatever the row holds.
                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        S = S + "* If assesse claiming relief u/s 90 & 91 then it is mandatory to file form 67" + Constants.vbCrLf;
                    }

                    // The MAT note appears only when the deemed tax is strictly greater than the
                    // gross tax liability; equal values add nothing.
                    if (Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text))
                    {
                        S = S + "* It is mandatory to file form 29B if tax as per MAT is more than tax as per Normal provisions of the act." + Constants.vbCrLf;
                    }

                    if (Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) != 0d)
                    {
                        S = S + "* If income is declared in section 44DA then it is mandatory to upload Audit report u/s 44DA in Form 3CE on or before due date ." + Constants.vbCrLf;
                    }

                    // Each non-empty row of the bank schedule is checked. Only rows whose column 3
                    // reads exactly "Yes" are looked up, by the account number in column 2.
                    for (short r = 0, loopTo = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); r <= loopTo; r = (short)unchecked((short)(r + 1)))
                    {
                        if (Strings.StrComp(sprSchBA_Sheet1.Cells[r, 3].Text, "Yes", CompareMethod.Binary) == 0)
                        {
                            // The account number is trimmed, backslashes are doubled and single
                            // quotes are doubled before it is placed in the SQL text. The subquery
                            // excludes the current assessee, so only other assessees sharing the
                            // account are found.
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[r, 2].Text).Replace("\\", "\\\\").Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";

                            var nm = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();

                            // An empty result means no other assessee uses the account. A
                            // non-empty one is quoted into the warning for that row, so several
                            // matching rows give several lines.
                            if (Strings.StrComp(nm.ToString(), "", CompareMethod.Binary) != 0)
                            {
                                S = S + "*. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + nm.ToString() + "'" + " please check." + Constants.vbCrLf;
                            }
                        }
                    }

                    // totm adds only the positive values in column 6 of profit-and-loss rows 2 to
                    // 12. Negative and zero rows are skipped, so 100, -50 and 200 give 300.
                    var totm = 0d;
                    short row = 2;
                    do
                    {
                        if (Conversion.Val(sprPLAccount_Sheet1.Cells[row, 6].Value) > 0d)
                        {
                            totm += Conversion.Val(sprPLAccount_Sheet1.Cells[row, 6].Value);
                        }

                        row = (short)unchecked((short)(row + 1));
                    }
                    while (row <= 12);

                    // The value at row 13, column 5 of the individual P&L sheet is added, but
                    // negatives are clamped to zero. With totm at 300 and that cell at -20, totm
                    // stays 300; with 40 it becomes 340.
                    totm = Conversions.ToDouble(Operators.AddObject(totm, Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value))));
                    // The target is the sum of schedule BP column 5 at rows 4, 5, 6, 7 and 30. A
                    // warning follows only when the P&L total is smaller; a larger total passes.
                    if (totm < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                    {
                        S = S + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(totm).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // This is a second comparison against the same schedule BP sum. It uses the
                    // single row 13 total of the P&L sheet instead of the row-by-row sum, so both
                    // messages can appear together.
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) + Conversions.ToDouble(Operators.AddObject(0, Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value)))) < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                    {
                        S = S + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // The house-property amount deducted in schedule BP row 4 may not exceed the
                    // total annual letable value; equal amounts pass.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                    {
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                        totm += Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);

                    for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                        totm += Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);

                    totm = totm + Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[38, 4].Value);

                    totm = totm + Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[76, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value);

                    totm = totm + Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);

                    totm = totm + Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);

                    totm = totm + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);

                    totm = totm + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                    // The capital-gain deduction in schedule BP row 5 is flagged only when it is
                    // positive and exceeds the schedule CG figure in txtCGC3.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0d)
                    {
                        S = S + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + Constants.vbCrLf;
                    }

                    // The other-sources deduction in row 6 is compared with gross other income
                    // plus the special-rate other-sources total.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                    {
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    if (Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) > Conversion.Val(txtISchEITotal.Text))
                    {
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // The late-fee warning needs all three conditions: return type text exactly
                    // "Original", a return code beginning "12-", and a zero section 234F fee.
                    if (Strings.StrComp(cboReturnType.Text, "Original", CompareMethod.Binary) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0d)
                    {
                        S = S + " * Return Filed after due date and Fee u/s 234F is not paid." + Constants.vbCrLf;
                    }

                    // The message box appears only when at least one rule added text; otherwise
                    // generation ends silently after validation.
                    if (Strings.StrComp(S, "", CompareMethod.Binary) != 0)
                    {
                        Interaction.MsgBox(S, MsgBoxStyle.Critical);
                    }
                }
            }
        }

        private void PicImportXML_Click(object sender, EventArgs e)
        {
            // The wait cursor is set before the file dialog opens and reset at the end, on both
            // the cancel and the import paths.
            this.Cursor = Cursors.WaitCursor;
            OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
            OpenFileDialog1.DefaultExt = ".json";
            OpenFileDialog1.Filter = "json File (*.json)|*.json";
            if (OpenFileDialog1.ShowDialog() != DialogResult.Cancel)
            {
                // The form is cleared before ImportFromJson so that values from the previous
                // return do not mix with the imported ones.
                ClearForm();
                ImportFromJson(OpenFileDialog1.FileName);
                // The label records that the current data came from a JSON import, shown in blue.
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = Color.Blue;
            }
            this.Cursor = Cursors.Default;
        }
    }
}
