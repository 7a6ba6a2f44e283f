/*
 * Handlers and backing fields for the frmITR6U_24 return form. Buttons fill the form from the
 * computation database or from a JSON file, preview or print through the Word routines, and write
 * a JSON file after a generation-count check and a license check. After writing, the JSON handler
 * lists the filing notes it derives from the grids and text boxes. Spread Change handlers rebuild
 * their totals on every edit: the P&L sheet recomputes its subtotals and pushes results into
 * Schedule BP and the MAT sheet, and Schedule BP recomputes its own totals before passing row 107
 * to BPSetOff. Most totals read cells through Val, so blank or non-numeric cells count as 0.
 * Shared state sits in TPITRMod1 (SQL text, assessee number, option table, active spread) and in
 * form flags such as blnSaveReturn and blnAutoCalculate.
 */
using ElveTra;
using FarPoint.Win.Spread.Model;
using FarPoint.Win;
using Microsoft.CSharp;
using MySql.Data.MySqlClient;
using MySql.Data;
using Newtonsoft.Json.Serialization;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Diagnostics.Eventing.Reader;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using System.Xml.Serialization;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using mshtml;
using ElveTra.My.Resources;
using ElveTra.My;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Threading.Tasks;
using System.Timers;
using System.Windows.Forms;
using System;
using Task = System.Threading.Tasks.Task;
using VB = Microsoft.VisualBasic;

// Members that the files of frmITR6U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6U_24
    {


        /// <summary>
        /// Shows the wait cursor for the whole clear-and-fill sequence, then marks the form's data
        /// source in blue text, the same way the JSON import marks its own source.
        /// </summary>
        private void PicFillFrmComputation_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            Cursor = Cursors.WaitCursor;
            // The form is cleared before filling, so fields the computation does not supply end up
            // empty rather than keeping old entries.
            ClearForm();
            FillFromDataBase();
            Cursor = Cursors.Default;
            // lblFillFrom records where the displayed data came from; PicImportJson_Click sets it
            // to the JSON-file wording instead, so the label always reflects the last fill that
            // finished.
            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = Color.Blue;
        }
        /// <summary>
        /// Writes the return as a JSON file, then shows every filing note that applies. The steps
        /// run in a fixed order: generation-count check, license check, save dialog, GenerateJson,
        /// validation of the written file, then the note checks. The note checks read the grids and
        /// text boxes as they stand after generation.
        /// </summary>
        private void PicGenerateJson_Click(object sender, EventArgs e)
        {
            // strsql is module-wide state in TPITRMod1. It is set here and read by
            // Connect.GetTable in the test below, and the bank-account loop later overwrites it
            // with its own query.
            TPITRMod1.strsql = "Select * from DatabaseVersion";

            // The Revision column of DatabaseVersion doubles as the count of files generated so
            // far, and at least one row must exist. Values up to 10 pass, 11 or more block
            // generation. Val reads a non-numeric value as 0, which lets it through.
            if (Conversions.ToInteger(Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString()))) > 10)
            {
                // The method returns before the license check and the save dialog, so no file is
                // written, blnSaveReturn is untouched and no notes are shown.
                MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact BradeVex Private Limited - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            // When CheckFreeLicense returns false, the click does nothing and shows no message.
            if (Conversions.ToBoolean(Connect.CheckFreeLicense(cboReturnCode.Text)))
            {
                // Cleared before the dialog opens, so it stays false even if the user cancels.
                blnSaveReturn = false;

                // A new dialog is created on every click, so InitialDirectory and FileName are set
                // fresh each time and nothing is carried over from an earlier save.
                SaveFileDialog saveFileDialog = new SaveFileDialog();
                // The saved XMLFolder option sets the start folder only when the row exists and
                // the directory is still on disk. Otherwise the dialog uses its own default.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                    saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();

                // The first filter entry lists only .json files and the second lists every file,
                // so the user can still pick another extension.
                saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                saveFileDialog.FilterIndex = 0;
                // The suffix follows the return type index: 1 gives "6UR", 2 "6UT", 3 "6UC", and
                // any other index plain "6U". The first four characters of strAY are appended, so
                // an AY of "2025-26" adds "2025". This needs row 0 of dtAssesseeInfo.
                if (cboReturnType.SelectedIndex == 1)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UR" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 2)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UT" + Strings.Left(TPITRMod1.strAY, 4);
                else if (cboReturnType.SelectedIndex == 3)
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6UC" + Strings.Left(TPITRMod1.strAY, 4);
                else
                    saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6U" + Strings.Left(TPITRMod1.strAY, 4);
                // Any dialog result other than Cancel continues. From here on the name the user
                // confirmed is used, not the suggested name built above.
                if (saveFileDialog.ShowDialog() != DialogResult.Cancel)
                {
                    // Stored before generation so the rest of the module sees the path of the file
                    // being written.
                    TPITRMod1.strITRFile = saveFileDialog.FileName;
                    GenerateJson(saveFileDialog.FileName);
                    // Validation runs on the file that was just written, so it must come after
                    // GenerateJson.
                    CheckJsonFileForValidation(1);
                    
                    // Collects every warning into one message, shown once at the end.
                    string S = "";
                    // Binary comparison, so the section text must match exactly, including case.
                    // Only one of these four notes can be added. The 92E note appears only when
                    // none of the three 115 sections is selected.
                    if (Strings.StrComp(cboSectionCurrAY.Text, "115BAA", CompareMethod.Binary) == 0)
                    {
                        // Each note ends with vbCrLf, so the final dialog shows one note per line.
                        // Example: the 115BAA note plus the Form 67 note leave S holding two
                        // lines, each ending in CR LF.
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
                        // Example: section text "115BA" with chk92E checked adds only the Form
                        // 10-IB line, because the chain stops at the first match.
                        S = S + "* If assessee is liable to audit u/s 92E as per the Income Tax Return, then Form 3CEB is required to be uploaded on or before due date" + Constants.vbCrLf;
                    }

                    // Any non-zero value here, including a loss, counts as a slump sale entry.
                    if (Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value) != 0d)
                    {
                        // This test stands outside the section chain above, so its line can appear
                        // alongside whichever of those notes was added.
                        S = S + "* In case assesee is showing capital gain/loss on slump sale basis , form 3CEA is required to be uploaded on or before due date ." + Constants.vbCrLf;
                    }

                    // The non-short-circuit & evaluates both sides. The note is limited to return
                    // codes starting with "12".
                    if ((Conversion.Val(txtDeductVIAII.Text) != 0d) & (cboReturnCode.Text.StartsWith("12")))
                    {
                        // Example: a deduction of 15000 with a return code starting "12" adds this
                        // line. The same deduction with a code not starting "12" adds nothing, and
                        // so does a code starting "12" with a blank deduction box.
                        S = S + "* Part C - Deduction can be claimed if the return is filed on or before the due date specified u/s 139(1)" + Constants.vbCrLf;
                    }

                    if (Conversion.Val(txtDeduction10A.Text) != 0d)
                    {
                        // Val reads only the leading number of the text box, so text such as
                        // "2500abc" counts as 2500 and adds this line.
                        S = S + "* Deduction u/s 10AA is claimed in the Income Tax Return if Form 56F is filed" + Constants.vbCrLf;
                    }

                    // Any non-empty row in the foreign income sheet triggers the Form 67 note.
                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        // NonEmptyRowCount counts rows up to the last one holding data, so a
                        // single filled row anywhere in the foreign income sheet is enough for
                        // this note.
                        S = S + "* If assesse claiming relief u/s 90 & 91 then it is mandatory to file form 67" + Constants.vbCrLf;
                    }

                    // The notice applies only when deemed tax is strictly greater than the gross
                    // tax liability. Equal amounts add nothing.
                    if (Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text))
                    {
                        // Example: deemed tax of 120000 against a gross tax liability of 100000
                        // adds this line.
                        S = S + "* It is mandatory to file form 29B if tax as per MAT is more than tax as per Normal provisions of the act." + Constants.vbCrLf;
                    }

                    if (Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) != 0d)
                    {
                        // Schedule BP row 15, column 5 is the only input here. A positive or a
                        // negative figure adds the Form 3CE note; only zero or blank skips it.
                        S = S + "* If income is declared in section 44DA then it is mandatory to upload Audit report u/s 44DA in Form 3CE on or before due date ." + Constants.vbCrLf;
                    }

                    // Only rows up to the last non-empty one are scanned. With an empty sheet the
                    // bound is -1 and the loop is skipped.
                    for (short r = 0, loopTo = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); r <= loopTo; r = (short)unchecked((short)(r + 1)))
                    {
                        // Only rows whose column 3 reads exactly "Yes" are looked up, so "yes" or
                        // "YES" is skipped. Column 2 of the same row supplies the account number
                        // used in the query.
                        if (Strings.StrComp(sprSchBA_Sheet1.Cells[r, 3].Text, "Yes", CompareMethod.Binary) == 0)
                        {
                            // Single quotes are doubled and backslashes escaped so the typed
                            // account number stays a literal. The current assessee is excluded, so
                            // only other assessees with the same account are found.
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[r, 2].Text).Replace("\\", "\\\\").Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";

                            // The query result is turned into text so it can be compared with the
                            // empty string on the next test.
                            var nm = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();

                            // An empty result means no other assessee holds this account.
                            if (Strings.StrComp(nm.ToString(), "", CompareMethod.Binary) != 0)
                            {
                                // One line is added for each matching account row, so two refund
                                // rows that each match another assessee add two lines.
                                S = S + "*. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + nm.ToString() + "'" + " please check." + Constants.vbCrLf;
                            }
                        }
                    }

                    // Sums only the positive receipts in rows 2 to 12 of column 6, so negative
                    // lines are ignored. Example: 100, -50 and 30 give 130.
                    var totm = 0d;
                    // row is a short counter starting at 2. The do-while body runs before the
                    // test, so it visits rows 2 through 12 inclusive, eleven rows in all.
                    short row = 2;
                    do
                    {
                        // Val is read twice per row, once for the test and once for the sum. A
                        // blank cell gives 0 and fails the > 0 test, so it adds nothing.
                        if (Conversion.Val(sprPLAccount_Sheet1.Cells[row, 6].Value) > 0d)
                        {
                            totm += Conversion.Val(sprPLAccount_Sheet1.Cells[row, 6].Value);
                        }

                        row = (short)unchecked((short)(row + 1));
                    }
                    while (row <= 12);

                    // The IndPL row 13 amount is added only when it is positive. A value of -20
                    // adds 0, while 20 would make 130 into 150.
                    totm = Conversions.ToDouble(Operators.AddObject(totm, Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value))));
                    // Compared against the sum of Schedule BP rows 4, 5, 6, 7 and 30 in column 5.
                    // The warning appears only when receipts are smaller; a larger amount passes.
                    if (totm < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                    {
                        // The message shows totm and the same five-cell BP sum used in the test.
                        // Two line breaks follow, so a blank line separates this note from the
                        // next.
                        S = S + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(totm).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // Same test, but using the row 13 total of the P&L sheet instead of summing
                    // rows 2 to 12. Both warnings can appear together.
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value) + Conversions.ToDouble(Operators.AddObject(0, Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value)))) < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                    {
                        // Row 13 is the total that sprPLAccount_Change builds from rows 2 to 12,
                        // so unlike totm it keeps negative lines. Example: a row 13 total of 500,
                        // IndPL row 13 at -20 (counted as 0) and a BP sum of 800 give 500 < 800,
                        // so the line shows 500 and 800.
                        S = S + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // The house property amount reduced in BP may not exceed the total annual
                    // letable value.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                    {
                        // Example: BP row 4 at 60000 against an annual letable value of 50000 adds
                        // the note with both figures; 50000 against 50000 adds none.
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // totm keeps the receipts already summed and continues to accumulate from
                    // column 4 of the land sheets.
                    for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                        totm += Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);

                    // i is not declared in this method and is shared with the rest of the form, so
                    // after these loops it holds the last bound plus one. Each loop starts at
                    // column 4, so a land sheet with four or fewer used columns adds nothing to
                    // totm.
                    for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                        totm += Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);

                    // Six fixed rows of the STCG sheet, column 4, are added as they stand: 1, 5,
                    // 15, 16, 23 and 38. Unlike the P&L loop, they have no positive-only filter.
                    totm = totm + Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[38, 4].Value);

                    // Eight fixed rows of the LTCG sheet, column 4, are added the same way: 1, 7,
                    // 17, 27, 42, 61, 76 and 88.
                    totm = totm + Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[76, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value);

                    // Rows 3 and 6 of the DPM sheet each contribute columns 1 to 3.
                    totm = totm + Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);

                    totm = totm + Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);

                    // Rows 2 and 5 of the DOA sheet each contribute columns 2 to 7.
                    totm = totm + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);

                    totm = totm + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                    // A zero or negative BP amount never triggers this, even if txtCGC3 is
                    // negative.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0d)
                    {
                        // The non-short-circuit & evaluates both Val tests. Example: BP row 5 at
                        // 40000 against txtCGC3 at 30000 adds the note showing both figures.
                        S = S + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + Constants.vbCrLf;
                    }

                    // The limit is other gross income plus the special-rate total from other
                    // sources.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                    {
                        // Example: BP row 6 at 25000, other gross income of 15000 and a
                        // special-rate total of 5000 give a limit of 20000, so the note is added
                        // and shows 20000 as the offered amount.
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // Schedule BP row 30 is checked against the Schedule EI total. The same row is
                    // also one of the five cells compared with P&L receipts above, so one entry
                    // can raise two notes.
                    if (Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) > Conversion.Val(txtISchEITotal.Text))
                    {
                        S = S + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + Constants.vbCrLf + Constants.vbCrLf;
                    }

                    // Applies only to original returns whose code starts with "12-" and where the
                    // 234F fee is exactly zero.
                    if (Strings.StrComp(cboReturnType.Text, "Original", CompareMethod.Binary) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0d)
                    {
                        // Example: return type "Original", a code starting "12-" and a blank 234F
                        // box (Val gives 0) add this line. Any non-zero fee, or a revised return
                        // type, skips it.
                        S = S + " * Return Filed after due date and Fee u/s 234F is not paid." + Constants.vbCrLf;
                    }

                    // The dialog appears only when at least one note was added.
                    if (Strings.StrComp(S, "", CompareMethod.Binary) != 0)
                    {
                        // MsgBoxStyle.Critical shows the notes with the error icon. By now the
                        // file has been written and validated, so the dialog reports the notes and
                        // does not undo anything.
                        Interaction.MsgBox(S, MsgBoxStyle.Critical);
                    }
                }
            }
        }

        /// <summary>
        /// The checkbox chooses the route. Checked opens the upload form through its default
        /// instance, with BringToFront so a form that is already open comes forward. Unchecked
        /// calls TPITRMod1.DITLogin.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked == true)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }
        private Button _Button2;

        private global::System.Windows.Forms.CheckBox _CBBFLAEditFlag;

        private global::System.Windows.Forms.CheckBox _CBCYLAEditFlag;

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        private System.Windows.Forms.ComboBox _ComboBox1;

        private System.Windows.Forms.ComboBox _ComboBox2;

        private FarPoint.Win.Spread.FpSpread _FpSpread1;

        private FarPoint.Win.Spread.FpSpread _FpSpread2;

        private FarPoint.Win.Spread.FpSpread _FpSpread3;

        private FarPoint.Win.Spread.FpSpread _FpSpread4;

        private FarPoint.Win.Spread.FpSpread _FpSpread5;

        private FarPoint.Win.Spread.FpSpread _FpSpread6;

        private System.Windows.Forms.Label _Label1;

        private System.Windows.Forms.Label _Label10;

        /// <summary>
        /// Label, System.Windows.Forms.Label and global::System.Windows.Forms.Label all name the
        /// same type here because System.Windows.Forms is imported. The same holds for the mixed
        /// spellings of TextBox, ComboBox, FpSpread and SheetView below.
        /// </summary>
        private Label _Label100;

        private Label _Label101;

        private Label _Label102;

        private System.Windows.Forms.Label _Label103;

        private System.Windows.Forms.Label _Label104;

        private System.Windows.Forms.Label _Label105;

        private System.Windows.Forms.Label _Label106;

        private System.Windows.Forms.Label _Label107;

        private System.Windows.Forms.Label _Label11;

        private Label _Label110;

        private Label _Label111;

        private System.Windows.Forms.Label _Label112;

        private System.Windows.Forms.Label _Label113;

        private System.Windows.Forms.Label _Label114;

        private System.Windows.Forms.Label _Label115;

        private System.Windows.Forms.Label _Label116;

        private System.Windows.Forms.Label _Label12;

        private System.Windows.Forms.Label _Label122;

        private System.Windows.Forms.Label _Label123;

        private System.Windows.Forms.Label _Label125;

        private System.Windows.Forms.Label _Label129;

        private System.Windows.Forms.Label _Label13;

        private Label _Label130;

        private System.Windows.Forms.Label _Label131;

        private Label _Label139;

        private System.Windows.Forms.Label _Label14;

        private System.Windows.Forms.Label _Label141;

        private System.Windows.Forms.Label _Label142;

        private System.Windows.Forms.Label _Label15;

        private Label _Label161;

        private System.Windows.Forms.Label _Label162;

        private System.Windows.Forms.Label _Label166;

        private System.Windows.Forms.Label _Label17;

        private Label _Label171;

        private Label _Label172;

        private Label _Label173;

        private Label _Label174;

        private Label _Label176;

        private System.Windows.Forms.Label _Label178;

        private System.Windows.Forms.Label _Label18;

        private Label _Label181;

        private Label _Label182;

        private Label _Label183;

        private Label _Label184;

        private Label _Label185;

        private Label _Label186;

        private Label _Label187;

        private Label _Label188;

        private Label _Label189;

        private System.Windows.Forms.Label _Label19;

        private System.Windows.Forms.Label _Label190;

        private System.Windows.Forms.Label _Label191;

        private System.Windows.Forms.Label _Label192;

        private Label _Label193;

        private Label _Label194;

        private Label _Label196;

        private System.Windows.Forms.Label _Label198;

        private System.Windows.Forms.Label _Label20;

        private System.Windows.Forms.Label _Label200;

        private Label _Label201;

        private Label _Label202;

        private System.Windows.Forms.Label _Label204;

        private System.Windows.Forms.Label _Label205;

        private System.Windows.Forms.Label _Label206;

        private System.Windows.Forms.Label _Label207;

        private System.Windows.Forms.Label _Label208;

        private System.Windows.Forms.Label _Label209;

        private System.Windows.Forms.Label _Label21;

        private System.Windows.Forms.Label _Label210;

        private System.Windows.Forms.Label _Label211;

        private System.Windows.Forms.Label _Label212;

        private System.Windows.Forms.Label _Label213;

        private System.Windows.Forms.Label _Label214;

        private System.Windows.Forms.Label _Label215;

        private System.Windows.Forms.Label _Label216;

        private Label _Label217;

        private System.Windows.Forms.Label _Label218;

        private System.Windows.Forms.Label _Label219;

        private System.Windows.Forms.Label _Label22;

        private Label _Label220;

        private System.Windows.Forms.Label _Label221;

        private Label _Label222;

        private System.Windows.Forms.Label _Label223;

        private System.Windows.Forms.Label _Label224;

        private Label _Label225;

        private Label _Label226;

        private System.Windows.Forms.Label _Label227;

        private System.Windows.Forms.Label _Label228;

        private System.Windows.Forms.Label _Label229;

        private Label _Label23;

        private System.Windows.Forms.Label _Label230;

        private Label _Label231;

        private Label _Label232;

        private Label _Label233;

        private Label _Label234;

        private Label _Label235;

        private Label _Label236;

        private System.Windows.Forms.Label _Label237;

        private System.Windows.Forms.Label _Label238;

        private System.Windows.Forms.Label _Label239;

        private System.Windows.Forms.Label _Label24;

        private System.Windows.Forms.Label _Label240;

        private System.Windows.Forms.Label _Label241;

        private System.Windows.Forms.Label _Label242;

        private System.Windows.Forms.Label _Label243;

        private System.Windows.Forms.Label _Label244;

        private System.Windows.Forms.Label _Label245;

        private System.Windows.Forms.Label _Label246;

        private System.Windows.Forms.Label _Label247;

        private System.Windows.Forms.Label _Label248;

        private System.Windows.Forms.Label _Label249;

        private System.Windows.Forms.Label _Label25;

        private System.Windows.Forms.Label _Label250;

        private System.Windows.Forms.Label _Label251;

        private Label _Label252;

        private Label _Label253;

        private System.Windows.Forms.Label _Label254;

        private Label _Label257;

        private System.Windows.Forms.Label _Label26;

        private Label _Label263;

        private Label _Label264;

        private Label _Label265;

        private Label _Label267;

        private Label _Label269;

        private System.Windows.Forms.Label _Label27;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private System.Windows.Forms.Label _Label275;

        private System.Windows.Forms.Label _Label276;

        private Label _Label277;

        private System.Windows.Forms.Label _Label278;

        private System.Windows.Forms.Label _Label279;

        private System.Windows.Forms.Label _Label28;

        private Label _Label288;

        private System.Windows.Forms.Label _Label29;

        private Label _Label290;

        private Label _Label291;

        private Label _Label292;

        private Label _Label293;

        private Label _Label294;

        private Label _Label295;

        private Label _Label296;

        private Label _Label297;

        private Label _Label298;

        private Label _Label299;

        private System.Windows.Forms.Label _Label3;

        private System.Windows.Forms.Label _Label30;

        private Label _Label300;

        private Label _Label301;

        private Label _Label302;

        private Label _Label303;

        private Label _Label304;

        private Label _Label305;

        private Label _Label306;

        private Label _Label307;

        private Label _Label308;

        private Label _Label309;

        private System.Windows.Forms.Label _Label31;

        private Label _Label310;

        private Label _Label311;

        private Label _Label312;

        private Label _Label313;

        private Label _Label314;

        private Label _Label315;

        private Label _Label316;

        private Label _Label317;

        private Label _Label318;

        private Label _Label319;

        private System.Windows.Forms.Label _Label32;

        private Label _Label320;

        private Label _Label321;

        private Label _Label322;

        private Label _Label323;

        private Label _Label324;

        private Label _Label325;

        private Label _Label326;

        private Label _Label327;

        private Label _Label328;

        private Label _Label329;

        private System.Windows.Forms.Label _Label33;

        private Label _Label330;

        private Label _Label331;

        private Label _Label332;

        private Label _Label333;

        private Label _Label334;

        private Label _Label335;

        private Label _Label336;

        private Label _Label337;

        private Label _Label338;

        private Label _Label339;

        private Label _Label34;

        private Label _Label340;

        private System.Windows.Forms.Label _Label341;

        private System.Windows.Forms.Label _Label342;

        private System.Windows.Forms.Label _Label343;

        private System.Windows.Forms.Label _Label344;

        private System.Windows.Forms.Label _Label345;

        private System.Windows.Forms.Label _Label346;

        private System.Windows.Forms.Label _Label347;

        private System.Windows.Forms.Label _Label348;

        private Label _Label349;

        private Label _Label350;

        private System.Windows.Forms.Label _Label351;

        private System.Windows.Forms.Label _Label352;

        private System.Windows.Forms.Label _Label353;

        private Label _Label355;

        private System.Windows.Forms.Label _Label356;

        private Label _Label357;

        private Label _Label359;

        private Label _Label36;

        private Label _Label360;

        private Label _Label361;

        private Label _Label367;

        private Label _Label368;

        private Label _Label369;

        private Label _Label37;

        private Label _Label370;

        private Label _Label371;

        private Label _Label372;

        private Label _Label373;

        private Label _Label374;

        private Label _Label376;

        private Label _Label38;

        private Label _Label380;

        private Label _Label381;

        private Label _Label382;

        private Label _Label383;

        private Label _Label384;

        private Label _Label389;

        private Label _Label39;

        private Label _Label392;

        private Label _Label393;

        private Label _Label394;

        private Label _Label395;

        private Label _Label397;

        private Label _Label399;

        private System.Windows.Forms.Label _Label4;

        private Label _Label40;

        private Label _Label400;

        private Label _Label401;

        private Label _Label402;

        private Label _Label403;

        private Label _Label404;

        private Label _Label41;

        private Label _Label413;

        private Label _Label414;

        private Label _Label415;

        private Label _Label416;

        private Label _Label417;

        private Label _Label418;

        private Label _Label419;

        private Label _Label42;

        private Label _Label421;

        private Label _Label422;

        private Label _Label423;

        private Label _Label424;

        private Label _Label425;

        private Label _Label426;

        private Label _Label427;

        private Label _Label428;

        private Label _Label429;

        private Label _Label43;

        private Label _Label430;

        private Label _Label431;

        private Label _Label432;

        private Label _Label433;

        private Label _Label434;

        private Label _Label435;

        private Label _Label436;

        private Label _Label438;

        private Label _Label439;

        private Label _Label44;

        private Label _Label440;

        private Label _Label441;

        private Label _Label442;

        private Label _Label443;

        private Label _Label444;

        private Label _Label445;

        private Label _Label446;

        private Label _Label447;

        private Label _Label448;

        private Label _Label449;

        private Label _Label45;

        private Label _Label455;

        private Label _Label46;

        private global::System.Windows.Forms.Label _Label462;

        private Label _Label466;

        private global::System.Windows.Forms.Label _Label467;

        private global::System.Windows.Forms.Label _Label468;

        private global::System.Windows.Forms.Label _Label469;

        private Label _Label47;

        private global::System.Windows.Forms.Label _Label470;

        private global::System.Windows.Forms.Label _Label471;

        private global::System.Windows.Forms.Label _Label472;

        private global::System.Windows.Forms.Label _Label473;

        private global::System.Windows.Forms.Label _Label474;

        private global::System.Windows.Forms.Label _Label475;

        private global::System.Windows.Forms.Label _Label476;

        private global::System.Windows.Forms.Label _Label477;

        private System.Windows.Forms.Label _Label478;

        private System.Windows.Forms.Label _Label479;

        private Label _Label48;

        private System.Windows.Forms.Label _Label480;

        private System.Windows.Forms.Label _Label481;

        private global::System.Windows.Forms.Label _Label482;

        private global::System.Windows.Forms.Label _Label483;

        private global::System.Windows.Forms.Label _Label484;

        private System.Windows.Forms.Label _Label485;

        private System.Windows.Forms.Label _Label486;

        private System.Windows.Forms.Label _Label487;

        private System.Windows.Forms.Label _Label488;

        private System.Windows.Forms.Label _Label489;

        private Label _Label49;

        private System.Windows.Forms.Label _Label490;

        private global::System.Windows.Forms.Label _Label496;

        private System.Windows.Forms.Label _Label5;

        private Label _Label50;

        private global::System.Windows.Forms.Label _Label504;

        private global::System.Windows.Forms.Label _Label505;

        private global::System.Windows.Forms.Label _Label506;

        private global::System.Windows.Forms.Label _Label507;

        private global::System.Windows.Forms.Label _Label508;

        private Label _Label51;

        private global::System.Windows.Forms.Label _Label510;

        private global::System.Windows.Forms.Label _Label511;

        private global::System.Windows.Forms.Label _Label512;

        private global::System.Windows.Forms.Label _Label514;

        private global::System.Windows.Forms.Label _Label515;

        private global::System.Windows.Forms.Label _Label516;

        private System.Windows.Forms.Label _Label517;

        private System.Windows.Forms.Label _Label518;

        private System.Windows.Forms.Label _Label519;

        private Label _Label52;

        private System.Windows.Forms.Label _Label520;

        private System.Windows.Forms.Label _Label521;

        private System.Windows.Forms.Label _Label522;

        private System.Windows.Forms.Label _Label523;

        private System.Windows.Forms.Label _Label524;

        private System.Windows.Forms.Label _Label525;

        private System.Windows.Forms.Label _Label526;

        private System.Windows.Forms.Label _Label527;

        private System.Windows.Forms.Label _Label528;

        private System.Windows.Forms.Label _Label529;

        private Label _Label53;

        private System.Windows.Forms.Label _Label530;

        private System.Windows.Forms.Label _Label531;

        private System.Windows.Forms.Label _Label532;

        private System.Windows.Forms.Label _Label533;

        private System.Windows.Forms.Label _Label534;

        private System.Windows.Forms.Label _Label535;

        private System.Windows.Forms.Label _Label536;

        private System.Windows.Forms.Label _Label537;

        private System.Windows.Forms.Label _Label538;

        private Label _Label54;

        private System.Windows.Forms.Label _Label545;

        private System.Windows.Forms.Label _Label546;

        private System.Windows.Forms.Label _Label548;

        private Label _Label55;

        private System.Windows.Forms.Label _Label554;

        private System.Windows.Forms.Label _Label555;

        private System.Windows.Forms.Label _Label556;

        private System.Windows.Forms.Label _Label557;

        private System.Windows.Forms.Label _Label558;

        private System.Windows.Forms.Label _Label559;

        private Label _Label56;

        private System.Windows.Forms.Label _Label560;

        private System.Windows.Forms.Label _Label561;

        private System.Windows.Forms.Label _Label562;

        private System.Windows.Forms.Label _Label563;

        private System.Windows.Forms.Label _Label564;

        private System.Windows.Forms.Label _Label565;

        private System.Windows.Forms.Label _Label566;

        private System.Windows.Forms.Label _Label567;

        private System.Windows.Forms.Label _Label568;

        private System.Windows.Forms.Label _Label569;

        private Label _Label57;

        private System.Windows.Forms.Label _Label570;

        private System.Windows.Forms.Label _Label571;

        private System.Windows.Forms.Label _Label572;

        private System.Windows.Forms.Label _Label573;

        private System.Windows.Forms.Label _Label574;

        private System.Windows.Forms.Label _Label575;

        private Label _Label576;

        private Label _Label577;

        private Label _Label578;

        private Label _Label579;

        private Label _Label58;

        private Label _Label580;

        private Label _Label581;

        private Label _Label582;

        private Label _Label583;

        private Label _Label584;

        private Label _Label585;

        private Label _Label586;

        private Label _Label587;

        private Label _Label588;

        private Label _Label589;

        private Label _Label59;

        private Label _Label590;

        private Label _Label591;

        private Label _Label592;

        private Label _Label593;

        private Label _Label594;

        private Label _Label595;

        private Label _Label596;

        private Label _Label597;

        private Label _Label598;

        private Label _Label599;

        private System.Windows.Forms.Label _Label6;

        private Label _Label60;

        private Label _Label600;

        private Label _Label601;

        private Label _Label602;

        private Label _Label603;

        private Label _Label604;

        private Label _Label61;

        private System.Windows.Forms.Label _Label62;

        private System.Windows.Forms.Label _Label63;

        private Label _Label691;

        private System.Windows.Forms.Label _Label7;

        private Label _Label70;

        private Label _Label72;

        private Label _Label73;

        private Label _Label74;

        private Label _Label75;

        private Label _Label76;

        private System.Windows.Forms.Label _Label8;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private System.Windows.Forms.Label _Label83;

        private System.Windows.Forms.Label _Label84;

        private System.Windows.Forms.Label _Label85;

        private System.Windows.Forms.Label _Label86;

        private System.Windows.Forms.Label _Label87;

        private System.Windows.Forms.Label _Label88;

        private System.Windows.Forms.Label _Label89;

        private System.Windows.Forms.Label _Label9;

        private System.Windows.Forms.Label _Label90;

        private Label _Label91;

        private System.Windows.Forms.Label _Label92;

        private System.Windows.Forms.Label _Label93;

        private System.Windows.Forms.Label _Label94;

        private System.Windows.Forms.Label _Label95;

        private System.Windows.Forms.Label _Label97;

        private System.Windows.Forms.Label _Label98;

        private System.Windows.Forms.Label _Label99;

        private System.Windows.Forms.Panel _Panel1;

        private System.Windows.Forms.Panel _Panel2;

        private Panel _Panel5;

        private PictureBox _PicNonEReturnAckno;

        private FarPoint.Win.Spread.SheetView _SheetView2;

        private FarPoint.Win.Spread.SheetView _SheetView3;

        private FarPoint.Win.Spread.SheetView _SheetView4;

        private FarPoint.Win.Spread.SheetView _SheetView5;

        private FarPoint.Win.Spread.SheetView _SheetView6;

        private System.Windows.Forms.TabControl _TabControl1;

        private System.Windows.Forms.TabPage _TabPage1;

        private TabPage _TabPage10;

        private TabPage _TabPage11;

        private TabPage _TabPage12;

        private System.Windows.Forms.TabPage _TabPage13;

        private System.Windows.Forms.TabPage _TabPage14;

        private System.Windows.Forms.TabPage _TabPage18;

        private System.Windows.Forms.TabPage _TabPage2;

        private TabPage _TabPage21;

        private TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage24;

        private System.Windows.Forms.TabPage _TabPage25;

        private System.Windows.Forms.TabPage _TabPage26;

        private System.Windows.Forms.TabPage _TabPage27;

        private System.Windows.Forms.TabPage _TabPage29;

        private TabPage _TabPage3;

        private TabPage _TabPage32;

        private TabPage _TabPage33;

        private TabPage _TabPage34;

        private System.Windows.Forms.TabPage _TabPage36;

        private System.Windows.Forms.TabPage _TabPage37;

        private System.Windows.Forms.TabPage _TabPage5;

        private TextBox _TextBox1;

        private TextBox _TextBox13;

        private TextBox _TextBox14;

        private TextBox _TextBox15;

        private TextBox _TextBox16;

        private TextBox _TextBox17;

        private TextBox _TextBox18;

        private TextBox _TextBox19;

        private TextBox _TextBox2;

        private TextBox _TextBox20;

        private TextBox _TextBox21;

        private TextBox _TextBox22;

        private TextBox _TextBox23;

        private TextBox _TextBox24;

        private TextBox _TextBox25;

        private TextBox _TextBox26;

        private TextBox _TextBox27;

        private TextBox _TextBox28;

        private TextBox _TextBox29;

        private TextBox _TextBox3;

        private TextBox _TextBox30;

        private TextBox _TextBox31;

        private TextBox _TextBox32;

        private TextBox _TextBox33;

        private TextBox _TextBox34;

        private TextBox _TextBox35;

        private TextBox _TextBox36;

        private TextBox _TextBox37;

        private TextBox _TextBox38;

        private TextBox _TextBox39;

        private TextBox _TextBox4;

        private TextBox _TextBox40;

        private TextBox _TextBox41;

        private TextBox _TextBox42;

        private System.Windows.Forms.TextBox _TextBox43;

        private System.Windows.Forms.TextBox _TextBox44;

        private System.Windows.Forms.TextBox _TextBox45;

        private System.Windows.Forms.TextBox _TextBox46;

        private TextBox _TextBox5;

        private TextBox _TextBox6;

        private TextBox _TextBox7;

        private TextBox _TextBox8;

        private TextBox _TextBox9;

        private System.Windows.Forms.ToolTip _ToolTip1;

        private Button _btnClose;

        private Button _btnITRDetails;

        private Button _btnNext;

        private Button _btnPrev;

        private Button _btnSH;

        private Button _btnSave;

        private System.Windows.Forms.Button _btnTenantDetails;

        private ComboBox _cbo115BA;

        private ComboBox _cbo90A1;

        private System.Windows.Forms.ComboBox _cbo92E;

        private System.Windows.Forms.ComboBox _cboAccountant;

        private ComboBox _cboAgrOFAllAmtsRcvd;

        private ComboBox _cboAgrOFAllPayMade;

        private ComboBox _cboBankFlag;

        private ComboBox _cboCapacity;

        private System.Windows.Forms.ComboBox _cboCompanyType;

        private System.Windows.Forms.ComboBox _cboCountry;

        private ComboBox _cboFPI;

        private System.Windows.Forms.ComboBox _cboHoldingStatus;

        private ComboBox _cboIAS;

        private global::System.Windows.Forms.ComboBox _cboITRDueDate;

        private System.Windows.Forms.ComboBox _cboITRUAssyr;

        private System.Windows.Forms.ComboBox _cboITRUField139;

        private System.Windows.Forms.ComboBox _cboITRUITRType;

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;

        private System.Windows.Forms.ComboBox _cboITRUfill139;

        private System.Windows.Forms.ComboBox _cboITRUpdatingInc;

        private ComboBox _cboIncDclrdUs;

        private ComboBox _cboIsIfsc;

        private ComboBox _cboRegistratedLaw;

        private System.Windows.Forms.ComboBox _cboResStatus;

        private System.Windows.Forms.ComboBox _cboReturnCode;

        private System.Windows.Forms.ComboBox _cboReturnType;

        private System.Windows.Forms.ComboBox _cboSec44AAYesNo;

        private System.Windows.Forms.ComboBox _cboSec44ABabYesNo;

        private System.Windows.Forms.ComboBox _cboState;

        private System.Windows.Forms.ComboBox _cboStatus;

        private System.Windows.Forms.ComboBox _cboTR;

        private ComboBox _cboTotalSalesExcOneCr;

        private ComboBox _cboTurnOver;

        private ComboBox _cboUnderLiquidation;

        private global::System.Windows.Forms.ComboBox _cboWhetherMSME;

        private System.Windows.Forms.ComboBox _cboYNOutsideIndia;

        private global::System.Windows.Forms.CheckBox _chk44ABOther;

        private global::System.Windows.Forms.CheckBox _chk44ABsales;

        private global::System.Windows.Forms.CheckBox _chk44BB;

        private System.Windows.Forms.CheckBox _chk44BBB;

        private CheckBox _chk92E;

        private global::System.Windows.Forms.CheckBox _chkERI;

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        private CheckBox _chkPDF;

        private System.Windows.Forms.CheckBox _chkprintdate;

        private GroupBox _grbBSDetail;

        private GroupBox _grbITRDetails;

        private System.Windows.Forms.GroupBox _grbTenant;

        private System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

        private Label _lbl44AESal;

        private global::System.Windows.Forms.Label _lblDDTPayment;

        private Label _lblHD;

        private MaskedTextBox _msk92E;

        private System.Windows.Forms.TextBox _mskAuditorPAN;

        private System.Windows.Forms.MaskedTextBox _mskDOB;

        private MaskedTextBox _mskDate148;

        private System.Windows.Forms.MaskedTextBox _mskDateOfReg;

        private System.Windows.Forms.MaskedTextBox _mskDateofAuditReport1;

        private MaskedTextBox _mskDateofBusCommencement;

        private System.Windows.Forms.MaskedTextBox _mskFormDate;

        private System.Windows.Forms.MaskedTextBox _mskFurnishingDate;

        private System.Windows.Forms.MaskedTextBox _mskITRUDate;

        private System.Windows.Forms.MaskedTextBox _mskITRUpan;

        private global::System.Windows.Forms.MaskedTextBox _mskLEIDate;

        private System.Windows.Forms.TextBox _mskReprPAN;

        private System.Windows.Forms.MaskedTextBox _mskRetDate;

        private PictureBox _picFin;

        private PictureBox _picValidateJson;

        /// <summary>
        /// Most grids come as a pair: the FpSpread control and its SheetView with the _Sheet1
        /// suffix. The handlers in this file read and write cells through the SheetView side.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

        private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

        private FpSpread _spr80GA;

        private SheetView _spr80GA_Sheet1;

        private FpSpread _spr80GB;

        private SheetView _spr80GB_Sheet1;

        private FpSpread _spr80GC;

        private SheetView _spr80GC_Sheet1;

        private FpSpread _spr80GD;

        private SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGA;

        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FpSpread _spr80ICIE;

        private SheetView _spr80ICIE_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80RA;

        private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAuditSec;

        private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

        private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        private FpSpread _sprBfCfLosses;

        private SheetView _sprBfCfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBusiness;

        private FarPoint.Win.Spread.FpSpread _sprBusinessActivity;

        private FarPoint.Win.Spread.SheetView _sprBusinessActivity_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprBusiness_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG115AD;

        private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDCG;

        private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDEP;

        private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDOA;

        private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDPM;

        private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduction;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;

        private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;

        private FpSpread _sprFrnCompImmediatePrntCompDtls;

        private SheetView _sprFrnCompImmediatePrntCompDtls_Sheet1;

        private FpSpread _sprFrnCompUltimatePrntCompDtls;

        private SheetView _sprFrnCompUltimatePrntCompDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGST;

        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;

        private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHoldingStatus;

        private FarPoint.Win.Spread.SheetView _sprHoldingStatus_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprIASDetails;

        private FarPoint.Win.Spread.SheetView _sprIASDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        private FpSpread _sprITRDetails;

        private SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

        private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

        private FpSpread _sprIndPL;

        private SheetView _sprIndPL_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprKeyPersons;

        private FarPoint.Win.Spread.SheetView _sprKeyPersons_Sheet1;

        private FpSpread _sprManu_Ac_Ind;

        private SheetView _sprManu_Ac_Ind_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprNatureOFCompany;

        private FarPoint.Win.Spread.SheetView _sprNatureOFCompany_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOI;

        private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOL;

        private FarPoint.Win.Spread.SheetView _sprOL_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOwnership;

        private FarPoint.Win.Spread.SheetView _sprOwnership_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPLAccount;

        private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprRawmaterial;

        private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;

        private SheetView _sprSch10AA_Sheet1;

        private FpSpread _sprSch80IA;

        private FarPoint.Win.Spread.FpSpread _sprSch80IAC;

        private FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

        private SheetView _sprSch80IA_Sheet1;

        private FpSpread _sprSch80IB;

        private SheetView _sprSch80IB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        private global::FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        private FpSpread _sprSchITR2FA2;

        private SheetView _sprSchITR2FA2_Sheet1;

        private FpSpread _sprSchITR2FA3;

        private SheetView _sprSchITR2FA3_Sheet1;

        private FpSpread _sprSchITR2FA4;

        private SheetView _sprSchITR2FA4_Sheet1;

        private FpSpread _sprSchUD;

        private SheetView _sprSchUD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprShareHolder;

        private FarPoint.Win.Spread.SheetView _sprShareHolder_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSubsidaryStatus;

        private FarPoint.Win.Spread.SheetView _sprSubsidaryStatus_Sheet1;

        private FpSpread _sprTCS;

        private SheetView _sprTCS_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

        private global::FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprValidation;

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        private FpSpread _spr_Trading_Ind;

        private SheetView _spr_Trading_Ind_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprsch80LA;

        private FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

        private System.Windows.Forms.TextBox _txt115TD_1;

        private System.Windows.Forms.TextBox _txt115TD_10;

        private System.Windows.Forms.TextBox _txt115TD_11;

        private System.Windows.Forms.TextBox _txt115TD_12;

        private System.Windows.Forms.TextBox _txt115TD_2;

        private System.Windows.Forms.TextBox _txt115TD_3;

        private System.Windows.Forms.TextBox _txt115TD_4i;

        private System.Windows.Forms.TextBox _txt115TD_4ii;

        private System.Windows.Forms.TextBox _txt115TD_4iii;

        private System.Windows.Forms.TextBox _txt115TD_4iv;

        private System.Windows.Forms.TextBox _txt115TD_5;

        private System.Windows.Forms.TextBox _txt115TD_6;

        private System.Windows.Forms.TextBox _txt115TD_7;

        private System.Windows.Forms.TextBox _txt115TD_8;

        private System.Windows.Forms.MaskedTextBox _txt115TD_9;

        private TextBox _txt80GGACash;

        private TextBox _txt80GGADonation;

        private TextBox _txt80GGAEligibleDon;

        private TextBox _txt80GGAOthMode;

        private System.Windows.Forms.TextBox _txt80GGCCash;

        private System.Windows.Forms.TextBox _txt80GGCOther;

        private System.Windows.Forms.TextBox _txt80GGCTotal;

        private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

        private TextBox _txt80RACash;

        private TextBox _txt80RADonation;

        private TextBox _txt80RAEligibleDon;

        private TextBox _txt80RAOthMode;

        private global::System.Windows.Forms.TextBox _txt92EAckNo;

        private TextBox _txtAcquisitionCost112A;

        private System.Windows.Forms.TextBox _txtActRegsRequired;

        private global::System.Windows.Forms.TextBox _txtAdditionalIncTax18PercAbove;

        private System.Windows.Forms.TextBox _txtAddress1;

        private System.Windows.Forms.TextBox _txtAddress2;

        private System.Windows.Forms.TextBox _txtAddress3;

        private System.Windows.Forms.TextBox _txtAddress4;

        private System.Windows.Forms.TextBox _txtAdvTaxPaid;

        private System.Windows.Forms.TextBox _txtAggregateLiability;

        private TextBox _txtAgriIncome;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private global::System.Windows.Forms.TextBox _txtAmtPrimaryAdjUs92CE_2A;

        private System.Windows.Forms.TextBox _txtAssesseeName;

        private TextBox _txtAuditFirmRegNo;

        private global::System.Windows.Forms.TextBox _txtAuditReportAckNo;

        private global::System.Windows.Forms.TextBox _txtAuditReportUDIN;

        private System.Windows.Forms.TextBox _txtAuditorMembershipNo;

        private System.Windows.Forms.TextBox _txtAuditorNameProprietorshipFirm;

        private TextBox _txtBSTotal;

        private TextBox _txtBalance112A;

        private TextBox _txtBalanceAftSetOff;

        private TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtBalanceTotalIncome;

        private TextBox _txtBfLossesSetOff;

        private System.Windows.Forms.TextBox _txtBusinessIncome;

        private global::System.Windows.Forms.TextBox _txtCGC2;

        private global::System.Windows.Forms.TextBox _txtCGC3;

        private TextBox _txtCGIncome;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private System.Windows.Forms.TextBox _txtCity;

        private TextBox _txtCostAcqWithoutIndx112A;

        private TextBox _txtCountryCodeMobileNo1;

        private TextBox _txtCountryCodeMobileNo2;

        private TextBox _txtDINNo;

        private TextBox _txtDTAA;

        private System.Windows.Forms.TextBox _txtDeductVIAI;

        private System.Windows.Forms.TextBox _txtDeductVIAII;

        private System.Windows.Forms.TextBox _txtDeduction10A;

        private System.Windows.Forms.TextBox _txtDeductionChapVIA;

        private TextBox _txtDeductionSec57RaceHorse;

        private TextBox _txtDeductions112A;

        private System.Windows.Forms.TextBox _txtDeemedSurcharge;

        private System.Windows.Forms.TextBox _txtDeemedncome115JB;

        private TextBox _txtDepreciationSec57;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private TextBox _txtELgAmtDonationC;

        private TextBox _txtELgAmtDonationD;

        private System.Windows.Forms.TextBox _txtEduCess;

        private System.Windows.Forms.TextBox _txtEmail1;

        private System.Windows.Forms.TextBox _txtEmail2;

        private TextBox _txtExemptDTAA;

        private TextBox _txtExemptPass;

        private TextBox _txtExpExclCnctTransfer112A;

        private TextBox _txtExpenditureIncome;

        private TextBox _txtExpensesSec57;

        private TextBox _txtFMV112A;

        private TextBox _txtFairMktValueCapAst112A;

        private System.Windows.Forms.TextBox _txtFatherName;

        private System.Windows.Forms.TextBox _txtFullName;

        private TextBox _txtGrossAgri;

        private System.Windows.Forms.TextBox _txtGrossTaxLiability;

        private TextBox _txtGrossTaxPayable;

        private TextBox _txtGrossTotalIncome;

        private TextBox _txtHPIncome;

        private global::System.Windows.Forms.TextBox _txtHealthEducationCess;

        private TextBox _txtISchEITotal;

        private TextBox _txtITRDetails;

        private TextBox _txtITRU140B;

        private System.Windows.Forms.TextBox _txtITRU140B2;

        private TextBox _txtITRU234F;

        private System.Windows.Forms.TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAdhaarId;

        private System.Windows.Forms.TextBox _txtITRUAdhaarNo;

        private TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUAmtPayable;

        private TextBox _txtITRUAmtPayableonLastValidRet;

        private TextBox _txtITRUAmtRefundable;

        private System.Windows.Forms.TextBox _txtITRUAssesseeName;

        private TextBox _txtITRUBP;

        private TextBox _txtITRUCG;

        private TextBox _txtITRUHP;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUOS;

        private TextBox _txtITRURefundClaimed;

        private TextBox _txtITRURefundIssue;

        private TextBox _txtITRURegularSA;

        private System.Windows.Forms.TextBox _txtITRURelifamt;

        private TextBox _txtITRUSal;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotHead;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;

        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtIncSplRate;

        private TextBox _txtIncomeFrmOthSrc;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private TextBox _txtInt234F;

        private global::System.Windows.Forms.TextBox _txtIntemediaryName;

        private TextBox _txtInterestExmptIncome;

        private global::System.Windows.Forms.TextBox _txtIntermediaryCity;

        private global::System.Windows.Forms.TextBox _txtLEINumber;

        private TextBox _txtLTCG;

        private TextBox _txtLTCG15Per;

        private TextBox _txtLTCG20Per;

        private TextBox _txtLTCGBeforelowerB1B2112A;

        private TextBox _txtLossesOfCrYear;

        private TextBox _txtLossesOfCurrentYear;

        private global::System.Windows.Forms.TextBox _txtMSMERegNo;

        private System.Windows.Forms.TextBox _txtMobileNo1;

        private System.Windows.Forms.TextBox _txtMobileNo2;

        private TextBox _txtNetAgriIncRelateToRule7;

        private TextBox _txtNetAgriIncome;

        private System.Windows.Forms.TextBox _txtNetRefund115TD;

        private System.Windows.Forms.TextBox _txtNetTaxLiability;

        private global::System.Windows.Forms.TextBox _txtNetTaxPayable;

        private System.Windows.Forms.TextBox _txtNetTaxpay115TD;

        private System.Windows.Forms.TextBox _txtNormalRateTax;

        private global::System.Windows.Forms.TextBox _txtNumberOfFirms;

        private global::System.Windows.Forms.TextBox _txtOS562xii;

        private TextBox _txtOSDed58;

        private TextBox _txtOSDed58RaceHor;

        private TextBox _txtOSDed59;

        private TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS_SI_PassIncome;

        private System.Windows.Forms.TextBox _txtOldCompanyName;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private TextBox _txtOtherExemptIncome;

        private TextBox _txtOtherGrossIncome;

        private TextBox _txtOtherIncome;

        private TextBox _txtOtherIncomeOthSource;

        private TextBox _txtOtherSourceIncome;

        private System.Windows.Forms.TextBox _txtPAN;

        private System.Windows.Forms.TextBox _txtPFFromSpecifiedBusiness;

        private System.Windows.Forms.TextBox _txtPFFromSpeculativeBusiness;

        private System.Windows.Forms.TextBox _txtPGFromBusiness;

        private System.Windows.Forms.TextBox _txtPIN;

        private System.Windows.Forms.TextBox _txtPhoneNo;

        private TextBox _txtRaceHorseIncome;

        private TextBox _txtRebate;

        private TextBox _txtRebate87A;

        private System.Windows.Forms.TextBox _txtReceiptNo;

        private TextBox _txtReceiptRaceHorse;

        private System.Windows.Forms.TextBox _txtRefund;

        private System.Windows.Forms.TextBox _txtRegNo;

        private TextBox _txtRelief89;

        private System.Windows.Forms.TextBox _txtRelief90;

        private System.Windows.Forms.TextBox _txtRelief91;

        private System.Windows.Forms.TextBox _txtReprAddress;

        private System.Windows.Forms.TextBox _txtReprName;

        private System.Windows.Forms.TextBox _txtSATaxPaid;

        private TextBox _txtSEBIRegNo;

        private TextBox _txtSITAXTotal;

        private TextBox _txtSTCG15Per;

        private TextBox _txtSTCG30Per;

        private TextBox _txtSTCGNotChargeableToTaxDTAA;

        private TextBox _txtSTCGSpecialRateIndiaDTAA;

        private System.Windows.Forms.TextBox _txtSTDCode;

        private TextBox _txtSTGCAppRate;

        private TextBox _txtSalRemrtnToPartnerFirm;

        private TextBox _txtSaleValue112A;

        private TextBox _txtSchSITotalIncome;

        private TextBox _txtSchdSITotal;

        private TextBox _txtSellerTDS;

        private TextBox _txtSplIncome;

        private System.Windows.Forms.TextBox _txtSplRateTax;

        private TextBox _txtSur25;

        private System.Windows.Forms.TextBox _txtSurcharge;

        private global::System.Windows.Forms.TextBox _txtSurcharge12Perc;

        private System.Windows.Forms.TextBox _txtTCSPaid;

        private TextBox _txtTDS16A;

        private System.Windows.Forms.TextBox _txtTDSPaid;

        private TextBox _txtTaxPaid115JD;

        private System.Windows.Forms.TextBox _txtTaxPay115TD;

        private System.Windows.Forms.TextBox _txtTaxPayable;

        private TextBox _txtTaxPayable115JD;

        private System.Windows.Forms.TextBox _txtTaxPayableOnTotalIncome;

        private TextBox _txtTaxPybleOnRebate;

        private global::System.Windows.Forms.TextBox _txtTaxesPaid;

        private TextBox _txtTotGST;

        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        private System.Windows.Forms.TextBox _txtTotTaxOnFSI;

        private System.Windows.Forms.TextBox _txtTotal;

        private global::System.Windows.Forms.TextBox _txtTotalAdditionalTax;

        private TextBox _txtTotalAdvanceTax;

        private global::System.Windows.Forms.TextBox _txtTotalAmountDeposited;

        private global::System.Windows.Forms.TextBox _txtTotalAmtOfShare;

        private global::System.Windows.Forms.TextBox _txtTotalCGTI;

        private TextBox _txtTotalCashDonat80G;

        private System.Windows.Forms.TextBox _txtTotalDedcuctionAllowable;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDonations;

        private TextBox _txtTotalElgDonation;

        private System.Windows.Forms.TextBox _txtTotalInterest;

        private TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalOtherSourceIncome;

        private System.Windows.Forms.TextBox _txtTotalRelief;

        private TextBox _txtTotalSTCG;

        private TextBox _txtTotalSTCGDTAA;

        private TextBox _txtTotalSec57;

        private TextBox _txtTotalSur;

        private TextBox _txtTotalTCS;

        private System.Windows.Forms.TextBox _txtTotalTaxRefund;

        private System.Windows.Forms.TextBox _txtTotalTaxesPaid;

        private System.Windows.Forms.TextBox _txtTxReliefUS90A;

        private TextBox _txtUD7;

        private TextBox _txtUnabsorbedAgriIncome;

        private global::System.Windows.Forms.TextBox _txtVDACG;

        private global::System.Windows.Forms.TextBox _txtVeriPlace;

        private System.Windows.Forms.TextBox _txtVerificationPAN;

        private TextBox _txtWinningFromLotteries;

        private System.Windows.Forms.TextBox _txtWinningfromgame115BBJ;

        private TextBox _txtZipCode;

        private System.Windows.Forms.TextBox _txtdeemedEducation;

        private System.Windows.Forms.TextBox _txtdeemedIncome;

        private TextBox _txtdeemedTax;

        private System.Windows.Forms.TextBox _txtsch80LATotal;


        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
        }

        /// <summary>
        /// Only a forward advance past the last cell adds a property column; moving backward does
        /// nothing.
        /// </summary>
        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                HPAdvanceNext();
            }
        }

        /// <summary>
        /// The column test keeps column 0, the caption column, out of HPCalculation. The row 4
        /// check below runs for every column, column 0 included.
        /// </summary>
        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (e.Column > 0)
            {
                HPCalculation(Convert.ToInt16(e.Column));
            }

            // ConditionalCompareObjectEqual with false as its last argument compares text in
            // binary mode. When row 4 of the edited column equals "False", row 5 of that column is
            // forced to 1.
            if (Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }

        /// <summary>
        /// Each Advance handler of this kind grows its sheet by one row when the user moves forward
        /// past the last cell, so the grid always has an empty entry row. Backward advances change
        /// nothing.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// A row added here counts toward the Form 67 note in PicGenerateJson_Click only once it
        /// holds data, because that check uses NonEmptyRowCount.
        /// </summary>
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Rebuilds every derived total of the P&amp;L sheet, column 6, on any cell edit. Each
        /// total is written before a later line reads it: row 13 before 14; the groups 32, 40, 50,
        /// 54, 58, 80 and 86 before 89; 93 before 95; 95 before 98; 98 before 100; and 107 before
        /// 108. Results are stored as Text and read back through Val.
        /// </summary>
        private void sprPLAccount_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 13 sums rows 2 to 12, negatives included. Example: 100, -50 and 30 give 80,
            // while the positive-only loop in PicGenerateJson_Click gives 130 from the same cells.
            sprPLAccount_Sheet1.Cells[13, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[2, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[3, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[4, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[5, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[6, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[7, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[8, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[9, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[10, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[11, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[12, 6].Value)).ToString();
            // Row 14 adds row 0 to the row 13 total just written, so it must stay after the line
            // above.
            sprPLAccount_Sheet1.Cells[14, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[0, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value)).ToString();
            // Row 32 sums the ten rows 22 to 31.
            sprPLAccount_Sheet1.Cells[32, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[22, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[23, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[24, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[25, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[26, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[27, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[28, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[29, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[30, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[31, 6].Value)).ToString();
            // Row 40 sums rows 36 to 39.
            sprPLAccount_Sheet1.Cells[40, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[36, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[37, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[38, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[39, 6].Value)).ToString();
            // Rows 50, 54 and 58 each add the two rows directly above them: 48 and 49, 52 and 53,
            // and 56 and 57.
            sprPLAccount_Sheet1.Cells[50, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[49, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[48, 6].Value)).ToString();
            sprPLAccount_Sheet1.Cells[54, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[53, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[52, 6].Value)).ToString();
            sprPLAccount_Sheet1.Cells[58, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[57, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[56, 6].Value)).ToString();
            // Row 80 sums rows 71 to 79.
            sprPLAccount_Sheet1.Cells[80, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[71, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[72, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[73, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[74, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[75, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[76, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[77, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[78, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[79, 6].Value)).ToString();
            // Row 86 sums rows 83 to 85.
            sprPLAccount_Sheet1.Cells[86, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[83, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[85, 6].Value)).ToString();
            // Row 89 is row 14 less the expense lines: rows 15 to 20, 41 to 46, 59 to 69, 81, 82,
            // 87, 88 and the group totals 32, 40, 50, 54, 58, 80 and 86. Rows inside those groups
            // are taken off only through their totals. Example: row 14 at 1000 with row 15 at 200
            // and row 32 at 300 gives 500.
            sprPLAccount_Sheet1.Cells[89, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[14, 6].Value) - (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[15, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[16, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[17, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[18, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[19, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[20, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[32, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[40, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[41, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[42, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[43, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[44, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[45, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[46, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[50, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[54, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[58, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[59, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[60, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[61, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[62, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[63, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[64, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[65, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[66, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[67, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[68, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[69, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[80, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[81, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[82, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[86, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[87, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[88, 6].Value))).ToString();
            // Row 93 adds rows 91 and 92, and row 95 then subtracts it.
            sprPLAccount_Sheet1.Cells[93, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[92, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[91, 6].Value)).ToString();
            // Row 95 is row 89 less rows 93 and 94. Example: 500 less 100 less 50 gives 350.
            sprPLAccount_Sheet1.Cells[95, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[89, 6].Value) - VB.Conversion.Val(sprPLAccount_Sheet1.Cells[93, 6].Value) - VB.Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value)).ToString();
            // Row 98 is row 95 less rows 96 and 97. This is the figure sent to the MAT sheet
            // below.
            sprPLAccount_Sheet1.Cells[98, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[95, 6].Value) - VB.Conversion.Val(sprPLAccount_Sheet1.Cells[96, 6].Value) - VB.Conversion.Val(sprPLAccount_Sheet1.Cells[97, 6].Value)).ToString();
            // Row 100 adds row 99 to row 98.
            sprPLAccount_Sheet1.Cells[100, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[99, 6].Value)).ToString();
            // Row 107 sums rows 102 to 106, and row 108 then takes it away from row 100.
            sprPLAccount_Sheet1.Cells[107, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[102, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[103, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value)).ToString();
            sprPLAccount_Sheet1.Cells[108, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[100, 6].Value) - VB.Conversion.Val(sprPLAccount_Sheet1.Cells[107, 6].Value)).ToString();
            // Rows 115 and 120 are separate four-row sums, of rows 111 to 114 and 116 to 119.
            // Nothing else in this method reads them.
            sprPLAccount_Sheet1.Cells[115, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[111, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[112, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value)).ToString();
            sprPLAccount_Sheet1.Cells[120, 6].Text = (VB.Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[118, 6].Value) + VB.Conversion.Val(sprPLAccount_Sheet1.Cells[119, 6].Value)).ToString();
            // With auto-calculation on, BP row 42, column 5 receives P&L row 94 plus IndPL row 94.
            // Row 94 is read as entered; no line above computes it. sprSchBP_Change also writes BP
            // row 42, from rows 32 and 41, so the value left there depends on which handler ran
            // last.
            if (blnAutoCalculate)
            {
                sprSchBP_Sheet1.Cells[42, 5].Value = VB.Conversion.Val(sprPLAccount_Sheet1.Cells[94, 6].Value) + VB.Conversion.Val(sprIndPL_Sheet1.Cells[94, 5].Value);
            }

            // When Sec115BBA_115BABapp returns false, MAT row 0, column 4 receives P&L row 98 plus
            // IndPL row 98. When it returns true, the MAT cell keeps whatever it held before.
            if (!Sec115BBA_115BABapp())
            {
                sprMAT_Sheet1.Cells[0, 4].Value = VB.Conversion.Val(sprPLAccount_Sheet1.Cells[98, 6].Value) + VB.Conversion.Val(sprIndPL_Sheet1.Cells[98, 5].Value);
            }

            // Called directly, with null sender and arguments, so the MAT totals follow the cell
            // that may have just been written. It runs on every P&L edit, whether or not that cell
            // changed.
            sprMAT_Change(null, null);
        }

        /// <summary>
        /// Any edit in the STCG sheet reruns CalculateTotalCG. The edited cell is not passed along,
        /// so that routine works from the sheets as they stand.
        /// </summary>
        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        /// <summary>
        /// New rows here feed the refund-account loop in PicGenerateJson_Click. That loop stops at
        /// NonEmptyRowCount, so an added but empty row is never looked up.
        /// </summary>
        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount += 1;
            }
        }
		/// <summary>
		/// Rebuilds Schedule BP column 5 on each edit, with sub-totals computed first: 19, 26 and
		/// 31 before 32; 32 and 41 before 42; 47 before 48; 68 and 76 before 78; 48, 78 and 87
		/// before 88; 99 before 100; 100 before 106; 106 before 107; and 118 before 120. BPSetOff
		/// runs last, with the row 107 just computed.
		/// </summary>
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Row 19 sums rows 10 to 18 and also row 126, which sits far below the rest of this
			// block.
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value);
			// Row 26 sums rows 21 to 25. Row 32 subtracts it, and row 108 starts from it.
			sprSchBP_Sheet1.Cells[26, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value);
			// Row 31 sums rows 28 to 30. Row 30 is also one of the five cells that the JSON notes
			// compare with P&L receipts.
			sprSchBP_Sheet1.Cells[31, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value);
			// Row 32 starts from row 1 and subtracts rows 2 to 9, row 20, the totals 19, 26 and
			// 31, and rows 128 and 131. Example: row 1 at 10000 with row 2 at 1000 and row 19 at
			// 500 gives 8500.
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[131, 5].Value);
			// Row 41 sums rows 33 to 40.
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			// Row 42 adds rows 32 and 41, both computed above, so it must follow them.
			sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value);
			// Row 47 adds rows 45 and 46 for the subtraction on the next line.
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			// Row 48 is row 42 plus row 43 less row 47. Example: 8500 plus 500 less 1000 gives
			// 8000.
			sprSchBP_Sheet1.Cells[48, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value);
			// Row 68 sums the twelve rows 56 to 67.
			sprSchBP_Sheet1.Cells[68, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value);
			// Row 76 sums rows 71 to 75.
			sprSchBP_Sheet1.Cells[76, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value);
			// Row 78 sums rows 49 to 55, 69, 70 and 77 together with the group totals 68 and 76.
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value);
			// Row 87 sums rows 79 to 86.
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value);
			// Row 88 is row 48 plus row 78 less row 87.
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			// Row 99 sums rows 90 to 98 together with row 127.
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			// Row 100 adds rows 88 and 99, and the next line copies it into row 106.
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			// Row 106 holds a copy of row 100, so the row 107 sum below takes it in.
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			// Row 107 sums rows 101 to 106. This is the figure BPSetOff receives here and in
			// sprBPSetOff_Change.
			sprSchBP_Sheet1.Cells[107, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
			// Row 108 is row 26 less rows 101 to 105; row 106 is not part of this difference.
			// Example: row 26 at 3000 with rows 101 and 102 at 500 each gives 2000.
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			// Row 113 is row 110 plus row 111 less row 112, and row 118 on the next line does the
			// same with rows 115, 116 and 117.
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			sprSchBP_Sheet1.Cells[118, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			// Row 120 is row 118, computed on the line above, less row 119.
			sprSchBP_Sheet1.Cells[120, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value);
			// txt115BBG takes rows 7, 8 and 9 of column 5, combined through VB object addition
			// instead of Val.
			txt115BBG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(sprSchBP_Sheet1.Cells[7, 5].Value, sprSchBP_Sheet1.Cells[8, 5].Value), sprSchBP_Sheet1.Cells[9, 5].Value));
			// Runs after row 107 has been rewritten above, so the set-off sees the current total.
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
		}

        private void sprSchITR2FAA_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchITR2FAA_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// txtBfLossesSetOff gets the sum of row 17, columns 2, 3 and 4. The outer Val leaves that
        /// sum unchanged. Example: 1000, a blank cell and 250 show "1250".
        /// </summary>
        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversion.Val(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 4].Value)).ToString();
        }

        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTenantDetails_Sheet1.RowCount += 1;
            }
        }


        /// <summary>
        /// Adds one property column to the right. It copies width and font from the previous
        /// column, and copies font, cell type and formula for each used row. The grid needs at
        /// least one column already, because the new column reads ColumnCount - 2.
        /// </summary>
        private void HPAdvanceNext()
        {
            FarPoint.Win.Spread.SheetView sheetView = this.sprHouseProperty_Sheet1;
            sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
            // The header label is the new column's zero-based index, so column 0 stays as the row
            // captions and properties are numbered from 1.
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString((double)this.sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
            // Worked case for the label: ColumnCount goes from 3 to 4 and the new header reads
            // "3". This line then copies the header font from column 2.
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
            // Only rows up to the last non-empty row get the copied cell settings. Rows below it
            // in the new column keep the sheet defaults.
            int num = checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            // Example: with NonEmptyRowCount at 20, rows 0 to 19 of the new column take font, cell
            // type and formula from the column to their left.
            for (int index2 = 0; index2 <= num; ++index2)
            {
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Font = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
            }
        }
        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            // Doubles the height and brings the control to the front so that it overlaps nearby
            // controls. The matching Leave handler halves the height, so every Enter needs exactly
            // one Leave to keep the original size.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2.0);
            sprActiveCintrol.BringToFront();
        }
		private void MinimisedSprad(Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3.0);
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// The import runs only after a file is chosen. Cancel returns before ClearForm, so the
		/// form keeps its current data. Once a file is chosen, the form is cleared and then filled
		/// by ImportJSon.
		/// </summary>
		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
				OpenFileDialog1.DefaultExt = ".json";
				OpenFileDialog1.Filter = "Json File (*.json)|*.json";
				if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
					return;
				// The form is cleared first, so values the JSON does not carry do not linger from
				// earlier data.
				ClearForm();
				ImportJSon(OpenFileDialog1.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				// The save-to-computation button appears only after an import, so the imported
				// figures can be written back through btnSaveToComputation_Click.
				btnSaveToComputation.Visible = true;
			}
			catch (Exception _ex)
			{
				// Errors from the dialog, the clear or the import are logged and reported here
				// instead of propagating. If ImportJSon throws, the form stays cleared and the
				// label and button stay as they were.
				ProjectData.SetProjectError(_ex);
				Exception ex = _ex;
				string strProcName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref strProcName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// The tooltip text is set again on every mouse enter rather than once at load.
		/// </summary>
		private void PicImportJson_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
		}

        /// <summary>
        /// WordPopulation builds the preview. An exception is logged under the fixed procedure name
        /// and reported, and the cursor is reset to default only on the success path.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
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
		/// An empty PAN stops the print with a prompt. CompareString with false compares in binary
		/// mode, so a PAN made of spaces is not treated as empty and goes on to the preview.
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
        /// Shows the business code form through the project's default instance and brings it
        /// forward if it is already open.
        /// </summary>
        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        /// <summary>
        /// After a Yes answer, the balance sheet and then the P&amp;L are saved for the current
        /// assessee number, and then SavePL_BS_DetailsinFin copies the details. A No answer does
        /// nothing.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                clsSaveData clsSaveData = new clsSaveData();
                clsSaveData.SaveBSFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
                clsSaveData.SavePLFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        /// <summary>
        /// Both branches call SaveToDataBase with "5" and then pass the assessee number that the
        /// save reports in lnAssNo to SavePL_BS_DetailsinFin. Only the non-import branch asks for
        /// confirmation first and shows a success message afterwards.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR) // If data is imported from ITR XML 
            {
                var save = new clsSaveData();
                save.SaveToDataBase("5");
                SavePL_BS_DetailsinFin(Conversions.ToLong(save.lnAssNo.ToString()));
                save = null;
            }
            else
            {
                if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    var save = new clsSaveData();
                    save.SaveToDataBase("5");
                    SavePL_BS_DetailsinFin(Conversions.ToLong(save.lnAssNo.ToString()));
                    save = null;
                    Interaction.MsgBox("Data Saved Successfully..");
                }
            }    
        }

        /// <summary>
        /// Stores the checkbox as the text "True" or "False" under the setting key
        /// "AutoCalculatrDEP", so the choice persists between sessions.
        /// </summary>
        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoCalculatrDEM.Checked)
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            else
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
        }

        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = sprAuditReport_Sheet1;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread, so module routines that act on the active
        /// spread use the grid last clicked. The other MouseDown handlers below do the same for
        /// their grids.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        /// <summary>
        /// A combo entry of the form "a | b | c" is split on "|". Its third part goes to column 0
        /// and its second part to column 1. The entry needs at least three parts; otherwise the
        /// index throws.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string BusCode;

            // Text without "|" is left untouched, so reopening a cell that already holds a plain
            // code changes nothing.
            BusCode = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (BusCode.Contains("|"))
            {
                // Column 0 is overwritten first, but the next line splits the saved BusCode rather
                // than the new cell text, so both parts come from the original combo entry.
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(BusCode, "|", -1, CompareMethod.Binary)[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(BusCode, "|", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Recomputes the 54D total on every cell edit. The text box is cleared first so Val("")
        /// gives 0 as the starting sum. Cells that are blank or non-numeric add 0. For example,
        /// amounts 1000 and 2500 in column 4 show "3500".
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            // Only rows 0 to NonEmptyRowCount-1 are summed. With an empty sheet the loop never
            // runs and the box stays blank rather than showing 0.
            for (int RCount = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[RCount, 4].Value));
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Same running-sum rule as 54D, but reading column 3 of the 54EC sheet. The for header
        /// declares the bound first and the counter second.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            // Example: 54EC amounts of 50000 and 20000 show "70000". A sheet with no data leaves
            // the box blank.
            for (int line = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

		/// <summary>
		/// sheetView2 and sheetView3 refer to the same sheet, so this adds exactly one row, as the
		/// other Advance handlers do.
		/// </summary>
		private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView2 = sprCGDeduction54GA_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView3 = sheetView2;
				sheetView2.RowCount = checked(sheetView3.RowCount + 1);
			}
		}

        /// <summary>
        /// Same running-sum rule as 54D, using column 4 of the 54GA sheet.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[RCount, 4].Value));
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Same running-sum rule as 54D, using column 4 of the 54G sheet.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[RCount, 4].Value));
        }

        /// <summary>
        /// Totals one column of the ITR details grid into txtITRDetails. The column is chosen from
        /// ITRDetailsTag at the moment of the edit, so the tag must already be set for the category
        /// being shown.
        /// </summary>
        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The value column depends on the category tag; any tag not listed falls back to
            // column 1. Example: "LTCG_Improve" sums column 3.
            short num = 1;
            string text = ITRDetailsTag;
            if (Operators.CompareString(text, "STCG_DeemedCG", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(text, "STCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(text, "STCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(text, "LTCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(text, "LTCG_Improve", false) == 0)
            {
                num = 3;
            }
            else if (Operators.CompareString(text, "LTCG_DeemedInc", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(text, "LTCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(text, "PL_OthBadD", false) == 0)
            {
                num = 9;
            }
            else if (Operators.CompareString(text, "PL_44AE", false) == 0)
            {
                num = 4;
            }
            this.txtITRDetails.Text = Conversions.ToString(0);
            checked
            {
                // NonEmptyRowCount counts rows up to the last one holding data, so blank rows
                // between filled ones are still visited; with no data the loop never runs and the
                // total stays 0.
                int num2 = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num2; i++)
                {
                    // Conversion.Val reads a leading number and yields 0 for empty or non-numeric
                    // cells, so blanks add nothing. The running total goes back through the text
                    // box as a string each pass.
                    this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRDetails_Sheet1.Cells[i, (int)num].Value)));
                }
            }
        }
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSOther_Sheet1.RowCount = checked(sprOSOther_Sheet1.RowCount + 1);
            }
        }
		
		/// <summary>
		/// Enlarges the grid on focus through the TPITRMod1 routine; the Leave handler below calls
		/// the matching routine to shrink it.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }
        
        /// <summary>
        /// Inserts one row at NonEmptyRowCount, just after the last row holding data, instead of
        /// growing the sheet at its end. Any blank rows below are pushed down.
        /// </summary>
        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// Rebuilds the pass-through totals. Each row's column 7 becomes column 5 less column 6,
        /// and that net feeds txtSchPTIIncome. Column 8 feeds txtSchPTITDS. Nets of rows tagged
        /// with one of three exemption codes also go to txtExemptPass. All three boxes restart at
        /// "0" on every edit.
        /// </summary>
        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            for (int line = checked(sprPTI_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                // Example: column 5 at 10000 and column 6 at 2500 make column 7 7500, which is
                // then added to the income total.
                sprPTI_Sheet1.Cells[lnCnt, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 8].Value));
                // The three codes are compared exactly in binary mode, and | evaluates all three
                // tests. Example: a row coded "Sec23FBB" with a net of 7500 adds 7500 to
                // txtExemptPass as well as to txtSchPTIIncome.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 7].Value));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }
        /// <summary>
        /// Column 3 of each row becomes column 1 less column 2, while the two text boxes total
        /// columns 1 and 2 separately. Those totals then go to rows 2 and 3 of the OI sheet, column
        /// 4.
        /// </summary>
        private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);
            for (int line = checked(sprSchICDS_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                // Example: 4000 in column 1 and 1500 in column 2 write 2500 to column 3, add 4000
                // to txtSchICDSTotal and add 1500 to txtSchICDSTotalNegative.
                sprSchICDS_Sheet1.Cells[lnCnt, 3].Value = Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 2].Value);
                txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 1].Value));
                txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 2].Value));
            }

            // Written after the loop, so the OI sheet receives the finished totals, not partial
            // ones.
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        /// <summary>
        /// Recomputes column 15 of the edited row while the editor changes. Rows marked "O - Other
        /// PAN" get column 8 less column 9; every other row gets columns 5 plus 6 less 9. Example:
        /// column 5 at 1000, column 6 at 200 and column 9 at 300 give 900.
        /// </summary>
        private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // C# == on the cell text is exact and case-sensitive, so only that literal choice
            // takes the first branch.
            if (sprTDS16A_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
        }

        /// <summary>
        /// Focus enlarges the 16A grid through the TPITRMod1 routine, and Leave calls its partner;
        /// the 26QB grid below follows the same pairing.
        /// </summary>
        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

        /// <summary>
        /// Same split as the 16A grid, shifted one column. "O - Other PAN" rows give column 9 less
        /// column 10; other rows give columns 6 plus 7 less 10. The result is written to column 16.
        /// </summary>
        private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTDS26QB_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            }
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }
        /// <summary>
        /// Sums the five value boxes into txtTot562x whenever this box changes. Val makes a blank
        /// box count as 0.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, System.EventArgs e)
        {
            txtTot562x.Text = (Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text)).ToString();
        }
        /// <summary>
        /// txtInterestIncome gets txtOSbnksaving, txtOSTermDeposit, txtOSTaxRefund,
        /// txtOSotherinterest and txtOSPassInc added together. Example: 1200, 5000, 0 and 300 with
        /// the fifth box blank give 6500.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, System.EventArgs e)
        {
            txtInterestIncome.Text = (Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text)).ToString();
        }

        /// <summary>
        /// Adds the four totals kept by the 54D, 54G, 54GA and 54EC handlers above into
        /// txtTotalDeductClaim. Example: 3500, 0, 1000 and 70000 give 74500.
        /// </summary>
        private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
        {
            txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
        }
    }
}
