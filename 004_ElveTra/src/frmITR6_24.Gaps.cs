/*
 * Handles the ITR-6 form's toolbar actions and many of its grid and text-box events. Toolbar
 * clicks fill the form from the computation or from an imported JSON file after ClearForm, write
 * the return to JSON (as an export with a list of warnings, or as a save under DBPath), build a
 * Word acknowledgement, or open other forms. Grid Change handlers read cells through
 * Conversion.Val and rebuild totals into text boxes or other sheets, and Advance handlers add a
 * row or column to a grid. In the updated-return boxes, the additional tax feeds the net amount
 * payable, which feeds the tax due.
 */
using Application = System.Windows.Forms.Application;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.Model;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.FileIO;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;
using System.Collections;
using System.Data.Common;
using System.Data.OleDb;
using System.Diagnostics.CodeAnalysis;
using System.Drawing.Imaging;
using System.Resources;
using System.Security;
using System.Xml.Serialization;
using BriteRex.API21;
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR6_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6_24
    {

        /// <summary>
        /// Reloads the boxes and grids from the stored computation for this assessee. The wait
        /// cursor is set before the database read and restored afterwards. The blue label then
        /// shows that the figures on screen came from the computation, not from an import or a
        /// save.
        /// </summary>
        private void PicFillFrmComputation_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            // The form is cleared before filling, so figures from the computation replace what was
            // typed instead of being added to it.
            this.ClearForm();
            this.FillFromDataBase();
            Cursor = Cursors.Default;
            // PicImportXML_Click and PicSave_Click write other texts and colours into this same
            // label, so it shows which of the three actions ran last: blue for the two fill
            // actions, red for a save.
            this.lblFillFrom.Text = "Filled From Computation";
            this.lblFillFrom.ForeColor = Color.Blue;
        }

    private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
    {
        // The key in brackets is only part of the tooltip text. These MouseEnter handlers set the
        // tooltip of one picture box again each time the pointer enters it.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
    }
    /// <summary>
    /// Exports the return as JSON to a file the user picks and runs the validation check on it. It
    /// then gathers reminders about related forms and cross-checks between schedules into one text.
    /// Nothing is written when the revision check stops the action, when CheckFreeLicense returns
    /// false, or when the dialog is cancelled. The warnings are computed from the grids and boxes
    /// as they stand on screen after the file is written.
    /// </summary>
    private void PicGenerateJson_Click(object sender, EventArgs e)
    {
        TPITRMod1.strsql = "Select * from DatabaseVersion";
        // Reads Revision from the first row of DatabaseVersion and rounds it. If the result is
        // above 10, the whole action stops with a message. For example, 10.4 rounds to 10 and the
        // export goes on, while 10.6 rounds to 11 and stops it. Rows[0] expects the table to hold
        // at least one row.
        if (Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10.0)
        {
            MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Software Co. - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            return;
        }
        // When CheckFreeLicense returns false for the selected return code, the method ends here
        // and this handler shows no message of its own.
        if (Connect.CheckFreeLicense(cboReturnCode.Text))
        {
            // PicSave_Click sets this same flag to true before it calls GenerateJson. The flag
            // therefore records which path started the current write: false for an export, true
            // for a save.
            blnSaveReturn = false;
            SaveFileDialog saveFileDialog = new SaveFileDialog();
            // The XMLFolder option is used only when the option table has rows, holds that key,
            // and the folder exists on disk. Otherwise the dialog opens in its own default folder.
            // The same Select runs up to three times, and each time the KeyValue of its first
            // match is read.
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
            {
                saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
            }
            saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
            saveFileDialog.FilterIndex = 0;
            // The suggested name is built from the first row of dtAssesseeInfo: the trimmed
            // assessee name, an underscore, the PAN, a type code, and the first four characters of
            // the year. Index 1 adds "6R", 2 adds "6T", 3 adds "6C", and any other index adds "6".
            // For example, "ABC Ltd", PAN ABCDE1234F, year "2024-25" and index 1 give "ABC
            // Ltd_ABCDE1234F6R2024".
            if (cboReturnType.SelectedIndex == 1)
            {
                saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6R" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else if (cboReturnType.SelectedIndex == 2)
            {
                saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6T" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else if (cboReturnType.SelectedIndex == 3)
            {
                saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6C" + Strings.Left(TPITRMod1.strAY, 4);
            }
            else
            {
                saveFileDialog.FileName = Strings.Trim(TPITRMod1.dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "6" + Strings.Left(TPITRMod1.strAY, 4);
            }
            // Only a confirmed choice goes on. The chosen path is stored in TPITRMod1.strITRFile
            // before the JSON is written. CheckJsonFileForValidation gets 1 here, while the
            // Validate Data button passes 0.
            if (saveFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                TPITRMod1.strITRFile = saveFileDialog.FileName;
                GenerateJson(saveFileDialog.FileName);
                CheckJsonFileForValidation(1);
                // Every reminder and warning is appended as a line ending in a carriage return and
                // line feed. All of them appear together in one critical message box at the end,
                // and only if at least one line was added.
                string text = "";
                // At most one line of this chain is added. The three section names are matched
                // exactly and with case against cboSectionCurrAY. The 92E box is checked only when
                // none of them matched, so a 115BAA, 115BA or 115BAB return with chk92E ticked
                // gets the section line and no 3CEB line.
                if (Operators.CompareString(cboSectionCurrAY.Text, "115BAA", TextCompare: false) == 0)
                {
                    text += "* Form 10-IC is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAA of the Income Tax Act,1961.\r\n";
                }
                else if (Operators.CompareString(cboSectionCurrAY.Text, "115BA", TextCompare: false) == 0)
                {
                    text += "* Form 10-IB is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BA of the Income Tax Act,1961.\r\n";
                }
                else if (Operators.CompareString(cboSectionCurrAY.Text, "115BAB", TextCompare: false) == 0)
                {
                    text += "* Form 10-IE is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAB of the Income Tax Act,1961.\r\n";
                }
                else if (chk92E.Checked)
                {
                    text += "* If assessee is liable to audit u/s 92E as per the Income Tax Return, then Form 3CEB is required to be uploaded on or before due date\r\n";
                }

                // A nonzero value in row 3, column 4 of the LTCG sheet adds the 3CEA reminder. Val
                // turns a blank cell into 0, so an empty cell adds nothing.
                if (Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value) != 0.0)
                {
                    text += "* In case assesee is showing capital gain/loss on slump sale basis , form 3CEA is required to be uploaded on or before due date .\r\n";
                }

                // The negated OR means both parts must hold: txtDeductVIAII is nonzero, and the
                // return code starts with "12". For example, 5000 with a code starting "12" adds
                // the line, while 5000 with another code, or 0 with a "12" code, does not.
                // txtDeductVIAII is the total that sprDeduction_Change builds from the 80IA-group
                // rows.
                if (!(Conversion.Val(txtDeductVIAII.Text) == 0.0 | !cboReturnCode.Text.StartsWith("12")))
                {
                    text += "* Part C - Deduction can be claimed if the return is filed on or before the due date specified u/s 139(1)\r\n";
                }

                if (Conversion.Val(txtDeduction10A.Text) != 0.0)
                {
                    text += "* Deduction u/s 10AA is claimed in the Income Tax Return if Form 56F is filed\r\n";
                }

                // Any non-empty row in the FSI sheet adds the Form 67 reminder, whatever its
                // amounts.
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    text += "* If assesse claiming relief u/s 90 & 91 then it is mandatory to file form 67\r\n";
                }

                // Only a deemed tax strictly larger than the gross tax liability adds the 29B
                // line; equal values add nothing.
                if (Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text))
                {
                    text += "* It is mandatory to file form 29B if tax as per MAT is more than tax as per Normal provisions of the act.\r\n";
                }

                // Row 15, column 5 of schedule BP is the only cell checked for the 44DA reminder.
                // A negative amount also counts, because the test is only against zero.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) != 0.0)
                {
                    text += "* If income is declared in section 44DA then it is mandatory to upload Audit report u/s 44DA in Form 3CE on or before due date .\r\n";
                }

                // For each Schedule BA row whose column 3 reads exactly "Yes", the column 2
                // account number is looked up in the Bank table for other assessees. The current
                // assessee is excluded by AssesseeNo. Single quotes in the number are doubled so
                // it stays one SQL literal. A non-empty result adds a warning naming the other
                // assessee. With an empty sheet, num is -1 and no row is read.
                short num = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (short num2 = 0; num2 <= num; num2 = (short)unchecked(num2 + 1))
                {
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[num2, 3].Text, "Yes", TextCompare: false) == 0)
                    {
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[num2, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo.ToString() + ")";
                        string text2 = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        if (Operators.CompareString(text2.ToString(), "", TextCompare: false) != 0)
                        {
                            text = text + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + text2.ToString() + "' please check.\r\n";
                        }
                    }
                }

                // Only positive amounts in rows 2 to 12 of P&L column 6 are added, and then the
                // sprIndPL row 13 amount if it is not negative. For example, 100, -20 and 50 give
                // 150; an sprIndPL value of 30 makes 180, while -30 leaves 150.
                double num3 = 0.0;
                short num4 = 2;
                do
                {
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[num4, 6].Value) > 0.0)
                    {
                        num3 += Conversion.Val(sprPLAccount_Sheet1.Cells[num4, 6].Value);
                    }

                    num4 = (short)unchecked(num4 + 1);
                }
                while (num4 <= 12);
                num3 = Conversions.ToDouble(Operators.AddObject(num3, Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0.0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value))));
                // The BP reference total is rows 4, 5, 6, 7 and 30 of column 5. A receipts figure
                // below it adds a warning that prints both amounts; an equal or larger figure adds
                // nothing.
                if (num3 < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                {
                    text = text + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(num3).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)) + "\r\n\r\n";
                }

                // A second check against the same BP total uses P&L row 13, the subtotal that
                // sprPLAccount_Change writes from rows 2 to 12, negatives included. IIf returns an
                // object, so the comparison goes through ConditionalCompareObjectLess. When both
                // checks fail, the message carries two similar lines with different receipt
                // figures.
                if (Operators.ConditionalCompareObjectLess(Operators.AddObject(Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value), Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0.0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value))), Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value), TextCompare: false))
                {
                    text = text + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)) + "\r\n\r\n";
                }

                // If row 4 of schedule BP is greater than the total annual letable value, the
                // house property line is added; an equal amount passes.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + "\r\n\r\n";
                }

                // Row 4 of the STCG land sheet is added for every column from 4 to the last
                // non-empty column. The loop uses the form-level i, which the save handler also
                // uses. The LTCG land loop below does the same.
                i = 4;
                int num5 = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
                while (i <= num5)
                {
                    num3 += Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value);
                    i = checked(i + 1);
                }

                i = 4;
                int num6 = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
                while (i <= num6)
                {
                    num3 += Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value);
                    i = checked(i + 1);
                }

                num3 = num3 + Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[38, 4].Value);
                num3 = num3 + Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[76, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value);
                num3 = num3 + Conversion.Val(sprDPM_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, 3].Value);
                num3 = num3 + Conversion.Val(sprDPM_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, 3].Value);
                num3 = num3 + Conversion.Val(sprDOA_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[2, 7].Value);
                num3 = num3 + Conversion.Val(sprDOA_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprDOA_Sheet1.Cells[5, 7].Value);
                // Both parts are evaluated, because & does not short-circuit. The A3b amount must
                // be positive and also larger than the capital gain total in txtCGC3.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0.0)
                {
                    text = text + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + "\r\n";
                }

                // The other-sources amount in row 6 is checked against gross other income plus the
                // other-sources special-income total. For example, 8000 against 5000 + 2000 adds
                // the warning.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)) + "\r\n\r\n";
                }

                // Row 30 of schedule BP is compared with the Schedule EI total; only a larger BP
                // amount adds the line.
                if (Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) > Conversion.Val(txtISchEITotal.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text) + "\r\n\r\n";
                }

                // The 234F line needs all three: return type text exactly "Original", a return
                // code starting with "12-", and a 234F fee of zero.
                if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0.0)
                {
                    text += " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }

                if (Operators.CompareString(text, "", TextCompare: false) != 0)
                {
                    Interaction.MsgBox(text, MsgBoxStyle.Critical);
                }
            }
        }
    }

    private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicGenerateJson, "Generate XML [F6]");
    }

    /// <summary>
    /// Lets the user pick a JSON file and loads it into the form. The wait cursor is set before the
    /// dialog opens and reset at the end, whether or not a file was chosen. ClearForm runs first,
    /// so the imported values replace the current ones instead of mixing with them.
    /// </summary>
    private void PicImportXML_Click(object sender, EventArgs e)
    {
        Cursor = Cursors.WaitCursor;
        OpenFileDialog openFileDialog = new OpenFileDialog();
        openFileDialog.DefaultExt = ".json";
        openFileDialog.Filter = "json File (*.json)|*.json";
        if (openFileDialog.ShowDialog() != DialogResult.Cancel)
        {
            ClearForm();
            ImportFromJson(openFileDialog.FileName);
            lblFillFrom.Text = "Fill From Import json";
            lblFillFrom.ForeColor = Color.Blue;
        }
        Cursor = Cursors.Default;
    }

    private void PicImportXML_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicImportJson, "Import XML File [F10]");
    }
        /// <summary>
        /// Builds the acknowledgement as a Word document. It opens the Acknowledgement20U template
        /// from the Report folder under the startup path and writes form values into its bookmarks.
        /// It then saves the file under ITRWord and either converts it to PDF or opens it. Failures
        /// inside the try block, such as a template that cannot be opened, go to the catch below.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                // An empty PAN stops the action here, because the PAN is split into the PAN1 to
                // PAN10 bookmarks and is part of the saved file name.
                if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", 
                        MsgBoxStyle.OkOnly, null);
                }
                else
                {
                    this.Cursor = Cursors.WaitCursor;
                    // The template path has no extension, so the format is given as Docx
                    // explicitly.
                    var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(
                        Application.StartupPath + "\\Report\\Acknowledgement20U",
                        Syncfusion.DocIO.FormatType.Docx);
                    var bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
                    // This bold 11-point Times New Roman format is applied only to inserts chained
                    // with ApplyCharacterFormat: FY, AckDate, IPAddress, AckPan, VerifiedPerson,
                    // and Ack1b to Ack1i. The other inserts, including Ack1a, keep whatever format
                    // the bookmark has in the template.
                    var wcharacterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
                    wcharacterFormat.Bold = true;
                    wcharacterFormat.FontSize = 11f;
                    wcharacterFormat.FontName = "Times New Roman";
                    bookmarksNavigator.MoveToBookmark("AY");
                    // AY and FY both receive the trimmed assessment-year text; only the FY insert
                    // gets the bold format.
                    bookmarksNavigator.InsertText(Strings.Trim(TPITRMod1.strAY));
                    bookmarksNavigator.MoveToBookmark("FY");
                    bookmarksNavigator
                        .InsertText(Strings.Trim(TPITRMod1.strAY))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                    bookmarksNavigator.InsertText(Strings.Trim(this.txtAssesseeName.Text));
                    bookmarksNavigator.MoveToBookmark("LastName");
                    bookmarksNavigator.InsertText(this.txtAssesseeName.Text);
                    bookmarksNavigator.MoveToBookmark("FormNumber");
                    bookmarksNavigator.InsertText("ITR-6U");
                    bookmarksNavigator.MoveToBookmark("Status");
                    bookmarksNavigator.InsertText(this.cboCompanyType.Text);
                    bookmarksNavigator.MoveToBookmark("filed_us");
                    bookmarksNavigator.InsertText(this.cboReturnCode.Text);
                    bookmarksNavigator.MoveToBookmark("eAckNo");
                    bookmarksNavigator.InsertText(this.txtReceiptNo.Text);
                    bookmarksNavigator.MoveToBookmark("PAN1");
                    // Mid is 1-based and returns an empty string past the end of the text, so each
                    // bookmark gets one character. For example, ABCDE1234F puts A in PAN1 and F in
                    // PAN10, and a 9-character PAN leaves PAN10 blank without throwing.
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 1, 1));
                    bookmarksNavigator.MoveToBookmark("PAN2");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 2, 1));
                    bookmarksNavigator.MoveToBookmark("PAN3");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 3, 1));
                    bookmarksNavigator.MoveToBookmark("PAN4");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 4, 1));
                    bookmarksNavigator.MoveToBookmark("PAN5");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 5, 1));
                    bookmarksNavigator.MoveToBookmark("PAN6");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 6, 1));
                    bookmarksNavigator.MoveToBookmark("PAN7");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 7, 1));
                    bookmarksNavigator.MoveToBookmark("PAN8");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 8, 1));
                    bookmarksNavigator.MoveToBookmark("PAN9");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 9, 1));
                    bookmarksNavigator.MoveToBookmark("PAN10");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 10, 1));
                    bookmarksNavigator.MoveToBookmark("FlatDoorBuilding");
                    bookmarksNavigator.InsertText(this.txtAddress1.Text);
                    bookmarksNavigator.MoveToBookmark("NameOfPremises");
                    bookmarksNavigator.InsertText(this.txtAddress2.Text);
                    bookmarksNavigator.MoveToBookmark("RoadStreet");
                    bookmarksNavigator.InsertText(this.txtAddress3.Text);
                    bookmarksNavigator.MoveToBookmark("AreaLocality");
                    bookmarksNavigator.InsertText(this.txtAddress4.Text);
                    bookmarksNavigator.MoveToBookmark("TownCity");
                    bookmarksNavigator.InsertText(this.txtCity.Text);
                    bookmarksNavigator.MoveToBookmark("State");
                    bookmarksNavigator.InsertText(this.cboState.Text);
                    bookmarksNavigator.MoveToBookmark("Country");
                    bookmarksNavigator.InsertText(this.cboCountry.Text);
                    bookmarksNavigator.MoveToBookmark("PIN1");
                    // The PIN is split the same way into six single-character bookmarks;
                    // characters after the sixth are not written.
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 1, 1));
                    bookmarksNavigator.MoveToBookmark("PIN2");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 2, 1));
                    bookmarksNavigator.MoveToBookmark("PIN3");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 3, 1));
                    bookmarksNavigator.MoveToBookmark("PIN4");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 4, 1));
                    bookmarksNavigator.MoveToBookmark("PIN5");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 5, 1));
                    bookmarksNavigator.MoveToBookmark("PIN6");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 6, 1));
                    // The loop keeps the last IPv4 address the host resolves to and skips IPv6
                    // entries. With no IPv4 address, the IPAddress bookmark gets an empty string.
                    // A failed host lookup throws into the catch below, so no document is saved.
                    string ipaddress = string.Empty;
                    System.Net.IPAddress[] addressList = System.Net.Dns.GetHostEntry(
                        System.Net.Dns.GetHostName()).AddressList;
                    for (int i = 0; i < addressList.Length; i++)
                    {
                        System.Net.IPAddress ipaddress2 = addressList[i];
                        if (ipaddress2.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        {
                            ipaddress = ipaddress2.ToString();
                        }
                    }
                    bookmarksNavigator.MoveToBookmark("AckDate");
                    bookmarksNavigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("IPAddress");
                    bookmarksNavigator.InsertText(ipaddress).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("AckPan");
                    bookmarksNavigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                    bookmarksNavigator.InsertText(this.txtFullName.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1a");
                    // Ack1a is the sum of row 14 in columns 3, 6 and 7 of the brought-forward
                    // losses grid, with blanks counted as 0. For example, 1000, 0 and 250 give
                    // "1250".
                    bookmarksNavigator.InsertText(Conversions.ToString(
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 3].Value) +
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 6].Value) +
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 7].Value)));
                    // Ack1b, Ack1b1, Ack1f and Ack1i take the box text as typed. Ack1e, Ack1g and
                    // Ack1h pass through Val first, so a blank box shows as 0 in those bookmarks
                    // and as nothing in the others.
                    bookmarksNavigator.MoveToBookmark("Ack1b");
                    bookmarksNavigator
                        .InsertText(this.txtITRUTotIncPartBTI.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1b1");
                    bookmarksNavigator
                        .InsertText(this.txtITRUtotInconLastValidRet.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1e");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1f");
                    bookmarksNavigator
                        .InsertText(this.txtITRUAddiTaxLia.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1g");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1h");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUTax140B.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1i");
                    bookmarksNavigator
                        .InsertText(this.txtITRUTaxDue.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    // The file name is the PAN followed by "Ack20U AY " and the first four
                    // characters of the year, such as "ABCDE1234FAck20U AY 2024.docx". The ITRWord
                    // folder is not created here.
                    wordDocument.Save(string.Concat(new string[]
                    {
                        Application.StartupPath,
                        "\\ITRWord\\",
                        this.txtPAN.Text,
                        "Ack20U AY ",
                        Strings.Left(TPITRMod1.strAY, 4).ToString(),
                        ".docx"
                    }));
                    // With chkPDF ticked, the same path without the .docx extension goes to
                    // ConvertPDF and the Word file is not opened. Otherwise Process.Start opens
                    // the .docx with the program the system associates with that extension.
                    if (this.chkPDF.Checked)
                    {
                        TPITRMod1.ConvertPDF(string.Concat(new string[]
                        {
                            Application.StartupPath,
                            "\\ITRWord\\",
                            this.txtPAN.Text,
                            "Ack20U AY ",
                            Strings.Left(TPITRMod1.strAY, 4).ToString()
                        }));
                    }
                    else
                    {
                        Process.Start(string.Concat(new string[]
                        {
                            Application.StartupPath,
                            "\\ITRWord\\",
                            this.txtPAN.Text,
                            "Ack20U AY ",
                            Strings.Left(TPITRMod1.strAY, 4).ToString(),
                            ".docx"
                        }));
                    }
                    this.Cursor = Cursors.Default;
                }
            }
            catch (Exception ex)
            {
                // The exception is stored as the current project error, logged under a fixed
                // function label, passed to ReportErrors, and then cleared. The click produces no
                // opened document.
                ProjectData.SetProjectError(ex);
                string Errmsg = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref Errmsg);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

    private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
    }

    private void PicPreview_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
    }

    private void PicPrint_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicPrint, "Print [F9]");
    }
        /// <summary>
        /// Saves the return as a JSON file named after the assessee and year in the ITR folder
        /// under DBPath. The checks run in order: the year gate, then the STCG and LTCG date
        /// prompts, then the DBPath test. The user may therefore answer date prompts before
        /// learning that no shared folder is set.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {

            // Marks this write as a save. PicGenerateJson_Click sets the same flag to false before
            // its own GenerateJson call.
            blnSaveReturn = true;
            string strFileName, strFolderName;

            // This is an ordinal string compare, so "2026-27" and any later year in the same
            // format stop the save.
            if (Operators.CompareString(TPITRMod1.strAY, "2026-27", false) >= 0)
            {
                TPITRMod1.OldITRMsg();
                return;
            }

            var loopTo = this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            // Columns before 4 are skipped, so the check starts at column 4 of the sheet.
            for (i = 4; i <= loopTo; i++)
            {
                // Only rows with a positive value in row 4 need both dates; the dates sit in rows
                // 14 and 15 here but in rows 15 and 16 on the LTCG sheet.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprSTCGLand_Sheet1.Cells[14, i].Text) | !Information.IsDate(sprSTCGLand_Sheet1.Cells[15, i].Text)))
                {
                    // Answering Yes stops the save so the date can be fixed; any other answer
                    // moves on to the next column.
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (STCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            // The same loop runs for the LTCG land sheet, again starting at column 4 and again
            // letting a Yes answer end the save.
            var loopTo1 = this.sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo1; i++)
            {
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) > 0d && (!Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text) | !Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text)))
                {
                    if (TPITRMod1.ShowDialogMSG("In Schedule CG (LTCG),From sale of land or building or both- Please enter the valid Date of Purchase or Date of Sales.") == DialogResult.Yes)
                        return;
                }
            }

            // An empty DBPath ends the save with a message, because the file path below is built
            // from it.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                return;
            }

            // The suffix keeps each return type in its own file: "R" for Revised, "T" for
            // Rectification, "D" for Defective, and none for any other type. For example, assessee
            // 12 in "2024-25" gives "ITR-6 12 2024-25R" when revised.
            if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            }
            else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                strFileName = TPITRMod1.DBPath + @"\ITR" + @"\ITR-6 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }

            // Creating the ITR folder when it is missing lets the first save into a new shared
            // folder succeed.
            strFolderName = TPITRMod1.DBPath + @"\ITR";
            if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolderName) == false)
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolderName);

            // An existing file of the same name is deleted first, so the new save replaces it
            // instead of keeping the old contents.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);

            // The database copy and the "Form Saved" label still run when the JSON write returns
            // false.
            if (GenerateJson(strFileName) == false)
                TPITRMod1.ShowErrorMessage("");

            // With blnSaveinDB set, the file just written is also stored through clsSaveXMLtoDB,
            // under the "ITR6" key and with the same path.
            if (TPITRMod1.blnSaveinDB)
            {
                clsSaveXMLtoDB obj = new clsSaveXMLtoDB();
                obj.savefilestoDB("ITR6", strFileName);
            }

            // The red label shows that the form has just been saved; the fill and import handlers
            // set blue text instead.
            this.lblFillFrom.Text = "Form Saved";
            this.lblFillFrom.ForeColor = Color.Red;
        }

    private void PicSave_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicSave, "Save [F3]");
    }
    


        //===============================================================

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // The check box chooses the path. When it is ticked, the upload form is shown and
            // brought forward. Otherwise the login routine runs instead.
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }

        }

    private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
    }
        /// <summary>
        /// Runs the validation check with argument 0. The JSON export calls the same check with 1
        /// right after writing its file.
        /// </summary>
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            CheckJsonFileForValidation(0);
        }

    private void PicValidateData_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
    }
        private System.Windows.Forms.TabControl TabControl1;
        private System.Windows.Forms.ComboBox cboAccountant;

		/// <summary>
		/// A plain wrapper over _chk92E. The Synchronized setter locks on the form while it stores
		/// the control and attaches no event handler, unlike the sprOwnership setter.
		/// PicGenerateJson_Click reads its Checked state for the 3CEB reminder.
		/// </summary>
		internal virtual global::System.Windows.Forms.CheckBox chk92E
		{
			get
			{
				return this._chk92E;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._chk92E = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox msk92E
		{
			get
			{
				return this._msk92E;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._msk92E = value;
			}
		}
        private FarPoint.Win.Spread.FpSpread sprAuditSec;
        private FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1;

        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
		{
			get
			{
				return this._sprBankForeign_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprBankForeign_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprDOA_Sheet1
		{
			get
			{
				return this._sprDOA_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprDOA_Sheet1 = value;
			}
		}

    /// <summary>
    /// A forward move past the last cell adds one row to the deduction grid. The checked addition
    /// throws instead of wrapping if the count would pass int.MaxValue.
    /// </summary>
    private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
            sheetView.RowCount = checked(sheetView.RowCount + 1);
        }
    }
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Everything is cleared first because the totals are built up again from every row on
            // each change.
            txtDeductVIAI.Text = "";
            txtDeductVIAII.Text = "";
            txtTotalDeduction.Text = 0.ToString();
            txtTotalDedcuctionAllowable.Text = 0.ToString();
            // With an empty sheet, num is -1, so the loop does not run and the totals stay at 0.
            int num = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                string str = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                string text = str;
                // Codes are compared exactly and with case, after trimming. Any other code counts
                // only toward the two overall totals.
                if (Operators.CompareString(text, "80G", false) == 0 || Operators.CompareString(text, "80GGC", false) == 0 || Operators.CompareString(text, "80GGA", false) == 0 || Operators.CompareString(text, "80GGB", false) == 0)
                {
                    // For example, rows "80G" with 5000 and "80GGC" with 2000 in column 2 give
                    // 7000 here. An "80IA" row with 3000 goes to txtDeductVIAII instead, and the
                    // JSON export later tests that box for its Part C reminder.
                    txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
                else if (Operators.CompareString(text, "80IA", false) == 0 || Operators.CompareString(text, "80IAB", false) == 0 || Operators.CompareString(text, "80IB", false) == 0 || Operators.CompareString(text, "80IC", false) == 0 || Operators.CompareString(text, "80IC/80IE", false) == 0 || Operators.CompareString(text, "80ID", false) == 0 || Operators.CompareString(text, "80JJA", false) == 0 || Operators.CompareString(text, "80JJAA", false) == 0 || Operators.CompareString(text, "80LA(1)", false) == 0 || Operators.CompareString(text, "80IAC", false) == 0 || Operators.CompareString(text, "80PA", false) == 0 || Operators.CompareString(text, "80LA(1A)", false) == 0 || Operators.CompareString(text, "80IBA", false) == 0 || Operators.CompareString(text, "80M", false) == 0)
                {
                    txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
                // Column 1 adds up to the total claimed and column 2 to the total allowable, over
                // all rows.
                txtTotalDeduction.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDeduction.Text), sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDedcuctionAllowable.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDedcuctionAllowable.Text), sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The total starts from 0 and adds column 0 of every non-empty row.
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));

        }

        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Picking an entry shaped like "A - B" puts A in column 2 and B in column 3. Any text
            // after a second "-" is dropped.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string str = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward move past the last cell adds a house property entry. The row handling
            // is left to HPAdvanceNext.
            if ((e.AdvanceNext))
            {
                HPAdvanceNext();
            }
        }

        private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
        {
            // Column 0 is skipped by the calculation. Each later column is handled by its own
            // index, narrowed to short.
            if (e.Column > 0)
            {
                HPCalculation((short)e.Column);
            }

            // This check runs for every column, including column 0. The compare is a binary,
            // case-sensitive match against the text "False", so "false" or a boolean false value
            // in a cell may not match. When it matches, row 5 of the same column is set to 1.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }
        /// <summary>
        /// A forward move past the last cell adds one row. The handlers for the FAC to FAG, FSI and
        /// SchITR2FAA sheets below follow the same rule for their own sheets.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }


        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;

            }
        }
        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;

            }
        }

        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdFSI_Sheet1.RowCount += 1;
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Moving forward past the last cell adds one row, so entries can go on without a fixed
            // row limit.
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet = sprIncChargebleIT3_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView = sheet;
                sheet.RowCount = checked(sheetView.RowCount + 1);
            }
        }
        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            // When the grid has no non-empty rows, the loop bound is -1, so both totals stay
            // blank.
            int num = checked(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num; i = checked(i + 1))
            {
                // Column 2 holds the income and column 3 holds the tax. Both totals are cleared
                // first, so each change rebuilds them from scratch.
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
            }
            // This reads the box again with Val, so a blank total becomes 0 in the special income
            // box.
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
        }
        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {

            // Only a choice made in column 0 sets a rate. Closing a combo in any other column does
            // nothing.
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
            {
                double num = 0.0;
                // Several labels share a rate. It is 30 for the 115AD STCG, 115BB and both 115BBH
                // labels, and 10 for the 112 proviso, 112(1)(c)(iii), the three 115AC or 115ACA
                // labels, 115AD LTCG and 115E(b). 15 and 20 are each used once.
                string text = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                string text2 = text;
                // The labels must match the combo items exactly, including case. A label that
                // matches none leaves the rate at 0.
                if (Operators.CompareString(text2, "111A (STCG on shares where STT paid)", false) == 0)
                {
                    num = 15.0;
                }
                else if (Operators.CompareString(text2, "115AD (STCG for FIIs on securities where STT not paid)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "112 proviso (LTCG on listed securities/ units without indexation)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "112 (LTCG on others)", false) == 0)
                {
                    num = 20.0;
                }
                else if (Operators.CompareString(text2, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AC (LTCG for non-resident on bonds/GDR)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115ACA (LTCG for an employee of specified company on GDR)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115AD (LTCG for FIIs on securities)", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115E(b) - Income by way of long term capital gains", false) == 0)
                {
                    num = 10.0;
                }
                else if (Operators.CompareString(text2, "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)", false) == 0)
                {
                    num = 30.0;
                }
                else if (Operators.CompareString(text2, "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)", false) == 0)
                {
                    num = 30.0;
                }
                // The rate is stored as a fraction in column 1. For example, 15 becomes 0.15.
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(num / 100.0);
            }
        }

		internal virtual global::FarPoint.Win.Spread.SheetView sprOL_Sheet1
		{
			get
			{
				return this._sprOL_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprOL_Sheet1 = value;
			}
		}

		/// <summary>
		/// Replacing the grid moves its five handlers (Advance, ComboCloseUp, MouseDown, Leave and
		/// Enter) from the old control to the new one. They are removed from the previous grid when
		/// it is not null and added to the new one when it is not null. This setter therefore never
		/// attaches them twice to one grid, and setting null detaches them all.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprOwnership
		{
			get
			{
				return this._sprOwnership;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprOwnership_Advance;
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = this.sprOwnership_ComboCloseUp;
				global::System.Windows.Forms.MouseEventHandler value4 = this.sprOwnership_MouseDown;
				EventHandler value5 = this.sprOwnership_Leave;
				EventHandler value6 = this.sprOwnership_Enter;
				global::FarPoint.Win.Spread.FpSpread sprOwnership = this._sprOwnership;
				if (sprOwnership != null)
				{
					sprOwnership.Advance -= value2;
					sprOwnership.ComboCloseUp -= value3;
					sprOwnership.MouseDown -= value4;
					sprOwnership.Leave -= value5;
					sprOwnership.Enter -= value6;
				}
				this._sprOwnership = value;
				sprOwnership = this._sprOwnership;
				if (sprOwnership != null)
				{
					sprOwnership.Advance += value2;
					sprOwnership.ComboCloseUp += value3;
					sprOwnership.MouseDown += value4;
					sprOwnership.Leave += value5;
					sprOwnership.Enter += value6;
				}
			}
		}

        /// <summary>
        /// Rebuilds the profit and loss subtotals in column 6. The order of these steps matters
        /// because later lines read totals written by earlier ones. Row 14 uses row 13, row 89 uses
        /// rows 14, 32, 40, 50, 54, 58, 80 and 86, and the chain then runs 89 to 95 to 98 to 100 to
        /// 108. Moving a line above the total it reads would use a stale value.
        /// </summary>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            // Empty cells count as 0 through Conversion.Val, so a blank row never breaks the sum.
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[12, 6].Value)));
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[13, 6].Value)));
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[31, 6].Value)));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[39, 6].Value)));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[49, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[48, 6].Value)));

            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[53, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[52, 6].Value)));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[57, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[56, 6].Value)));
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[79, 6].Value)));

            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[85, 6].Value)));
            // Deducts every expense line and subtotal from the row 14 total. The source rows 13,
            // 21 and 47 are not in this list. With row 14 at 100000 and deductions of 60000, row
            // 89 is 40000.
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val((object)sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[86, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[88, 6].Value))));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[92, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[91, 6].Value)));
            // Rows 93 and 94 are both taken away from row 89. With 40000 - 5000 - 2000, row 95 is
            // 33000.
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[89, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[93, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[94, 6].Value)));
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[95, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[96, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[97, 6].Value)));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[99, 6].Value)));
            // Row 107 totals rows 102 to 106, and row 108 subtracts it from row 100. For example,
            // 50000 in row 100 and 12000 in row 107 give 38000.
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[102, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[103, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[106, 6].Value)));
            sprPLAccount_Sheet1.Cells[108, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[107, 6].Value)));
            // Rows 115 and 120 are separate sums of rows 111 to 114 and rows 116 to 119; no other
            // line in this handler reads them.
            sprPLAccount_Sheet1.Cells[115, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[111, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[112, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[114, 6].Value)));
            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[116, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[117, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[118, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[119, 6].Value)));
            // The business income figure is overwritten only while auto-calculation is on.
            // Otherwise a value typed by the user is kept.
            if (blnAutoCalculate == true)
            {
                // Combines row 94 of this sheet with row 94, column 5 of sprIndPL, so the total
                // covers both sheets.
                sprSchBP_Sheet1.Cells[42, 5].Value = (object)(Conversion.Val((object)sprPLAccount_Sheet1.Cells[94, 6].Value) + Conversion.Val((object)sprIndPL_Sheet1.Cells[94, 5].Value));
            }

            // Book profit is passed to the minimum tax sheet only when the Sec115BBA_115BABapp
            // check fails. Otherwise row 0 keeps its previous value.
            if (!Sec115BBA_115BABapp())
            {
                sprMAT_Sheet1.Cells[0, 4].Value = (object)(Conversion.Val((object)sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val((object)sprIndPL_Sheet1.Cells[98, 5].Value));
            }
            // Called directly so the deemed income boxes follow the new book profit. It runs
            // whether or not row 0 was updated.
            sprMAT_Change(null, null);
        }

        /// <summary>
        /// Any edit in the STCG grid reruns CalculateTotalCG, so the capital gain totals follow
        /// each cell change.
        /// </summary>
        private void sprSTCG_Change(object sender, ChangeEventArgs e)
        {
            CalculateTotalCG();
        }



        /// <summary>
        /// AdvanceNext is true only when the user moves forward past the last cell. Each such move
        /// adds one empty row, and moving backward adds nothing. This and the handlers below put no
        /// upper limit on the row count.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount++;
            }
        }
		/// <summary>
		/// Rebuilds the schedule BP totals in column 5 from the entry rows on every edit, then
		/// refreshes the 115BBG box and the set-off. Order matters: rows 19, 26 and 31 are written
		/// before row 32 subtracts them, 41 before 42, 47 before 48, 68 and 76 before 78, then 87,
		/// 88, 99, 100, 106 and 107 in turn. Row 42 is also written by sprPLAccount_Change while
		/// auto-calculation is on, and this handler sets it again from rows 32 and 41.
		/// </summary>
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value);
			sprSchBP_Sheet1.Cells[26, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value);
			sprSchBP_Sheet1.Cells[31, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value);
			// Row 32 starts from row 1 and subtracts rows 2 to 9, the subtotals in rows 19, 26 and
			// 31, and rows 20, 128 and 131. For example, 100000 in row 1, 30000 across rows 2 to 9
			// and 10000 in row 19 give 60000.
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[131, 5].Value);
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value);
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			// Row 48 is row 42 plus row 43 minus row 47, so it uses the row 47 sum written just
			// above.
			sprSchBP_Sheet1.Cells[48, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value);
			sprSchBP_Sheet1.Cells[68, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value);
			sprSchBP_Sheet1.Cells[76, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value);
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value);
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value);
			// Row 88 combines the three group totals: row 48 plus row 78 minus row 87.
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			// Row 106 copies row 100, and row 107 then adds it to rows 101 to 105. That makes row
			// 107 the amount passed to BPSetOff at the end.
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			sprSchBP_Sheet1.Cells[107, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
			// Row 108 subtracts rows 101 to 105 from the row 26 subtotal, without row 106. For
			// example, 20000 minus 5000 and 3000 gives 12000.
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			sprSchBP_Sheet1.Cells[118, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			sprSchBP_Sheet1.Cells[120, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value);
			// The 115BBG box shows rows 7, 8 and 9 of column 5, added through AddObject on the raw
			// cell values.
			txt115BBG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(sprSchBP_Sheet1.Cells[7, 5].Value, sprSchBP_Sheet1.Cells[8, 5].Value), sprSchBP_Sheet1.Cells[9, 5].Value));
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
		}

        private void sprSchITR2FAA_Advance1(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchITR2FAA_Sheet1.RowCount += 1;
            }
        }

        private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
        {
            // Takes the total row 17 of the three amount columns, 2 to 4, as the loss set off.
            // Blank cells count as 0.
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 4].Value))));
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTenantDetails_Sheet1.RowCount++;
            }
        }

        /// <summary>
        /// Recomputes every derived 115TD line from the input lines in one pass, writing each total
        /// before any later line reads it.
        /// </summary>
        private void txt115TD_1_TextChanged(object sender, EventArgs e)
        {
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            // Lines 3 and 4iv are updated above, so this subtraction uses the new totals.
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            // Net tax payable is never negative; if payments in line 11 are more than line 10, the
            // result is 0. For example, 10 = 500 and 11 = 700 gives 0.
            if (Conversion.Val(txt115TD_12.Text) < 0)
                txt115TD_12.Text = Conversions.ToString(0);
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

		internal virtual global::System.Windows.Forms.TextBox txtAuditFirmRegNo
		{
			get
			{
				return this._txtAuditFirmRegNo;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtAuditFirmRegNo = value;
			}
		}

        /// <summary>
        /// Keeps txtSplRateTax equal to the special-rate tax total whenever that total changes,
        /// including while sprIncChargebleIT3_Change rebuilds it row by row.
        /// </summary>
        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }
        /// <summary>
        /// This runs during the loop above, when the tax total may not have been added to yet. The
        /// handler below keeps txtSplRateTax up to date once the tax total changes.
        /// </summary>
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {
            // Copies the special-income total into txtSchSITotalIncome on every change.
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }


        /// <summary>
        /// The setter moves the TextChanged handler from the old box to the new one, so writing the
        /// additional tax recalculates the net amount payable. TextChanged fires only when the text
        /// actually differs, so the calculation chain also calls the handler directly.
        /// </summary>
        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }

        /// <summary>
        /// Any change to this box runs the whole updated-return chain: additional tax, then net
        /// amount payable, then tax due.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// The setter attaches no handler. txtAggTaxLiaRefundNotIssue_TextChanged refreshes the tax
        /// due by calling txtITRUTax140B_TextChanged directly after the net amount is written.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        /// <summary>
        /// Editing the tax paid under 140B recalculates the tax due through
        /// txtITRUTax140B_TextChanged.
        /// </summary>
        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain wrappers for the tax due and the two total-income boxes. The calculation chain
        /// writes the tax due, and the acknowledgement reads these three into Ack1i, Ack1b and
        /// Ack1b1.
        /// </summary>
        internal virtual TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;


        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are reset to 0 first. Writing "0" into the additional tax box fires its
            // own handler when the text changes, so the net amount payable is briefly recomputed
            // without the additional tax before the final value is written below.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);

            // Computes the base for the additional tax as refund-not-issued plus refund-issued
            // amounts minus the 234F value. Only one of the two aggregate boxes is normally
            // nonzero, because the payable handler zeroes the other when a refund amount is
            // present.
            double tax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);

            // ADDITIONAL TAX: [(X)+(XI)-(XVII)]

            if (tax > 0.0)
            {
                // The rate rises with the selected index of cboITRUTaxReturn: 25%, 50%, 60%, then
                // 70% for any other index, including -1 when nothing is selected. A nonblank DIN
                // adds 10 points at each step, so a tax of 1000 at index 1 gives 500, or 600 with
                // a DIN.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.25));
                    // The DIN test trims first, so a box holding only spaces counts as blank and
                    // keeps the base rate.
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.35));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    // Math.Round rounds a midpoint to the even neighbour. A base of 1001 at 50% is
                    // 500.5 and becomes 500, while 1003 gives 501.5 and becomes 502.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.5));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.6));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.6));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.7));
                    }
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.7));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.8));
                    }
                }
            }
            else
            {
                // A base of zero or below leaves the additional tax at 0. For example, aggregates
                // of 2000 against a 234F value of 5000 give 0.
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // The dependent handlers are called directly so that the net amount payable and the
            // tax due are recalculated in order. The net amount uses the additional tax just
            // written, and the tax due then uses that net amount.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// The net amount payable is the two aggregate liability boxes plus the additional tax. For
        /// example, 2000, 0 and 1000 give 3000.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            //NET AMT PAYBALE
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// The tax due is the net amount payable minus the tax paid under 140B. For example, 3000
        /// minus 1000 gives 2000.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));

            // Tax due is clamped at zero, so an overpayment under 140B never shows as a negative
            // amount due.
            if (Conversion.Val(txtITRUTaxDue.Text) < 0.0)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }

		/// <summary>
		/// A plain wrapper with no event wiring. The additional-tax calculation reads its
		/// SelectedIndex each time it runs.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn { get { return _cboITRUTaxReturn; } set { _cboITRUTaxReturn = value; } }

        /// <summary>
        /// Editing the DIN runs txtDINNo_TextChanged, which reruns the additional tax at the rate
        /// with or without the extra 10 points.
        /// </summary>
        internal virtual TextBox txtDINNo
        {
            get
            {
                return _txtDINNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDINNo != null)
                {
                    _txtDINNo.TextChanged -= txtDINNo_TextChanged;
                }

                _txtDINNo = value;
                if (_txtDINNo != null)
                {
                    _txtDINNo.TextChanged += txtDINNo_TextChanged;
                }
            }
        }

        /// <summary>
        /// The 234F box and the refund-issued box below are wired directly to the additional-tax
        /// handler. A change in either reruns the chain, just as a change in the refund-not-issued
        /// box does.
        /// </summary>
        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtDINNo;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


        private void txtDINNo_TextChanged(object sender, EventArgs e)
        {
            // Changing or clearing the DIN switches between the base rate and the higher rate, so
            // the whole additional-tax chain is rerun.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }


		/// <summary>
		/// Adds one house property column on the right and styles it like the column before it. The
		/// header width and font are copied, and the label is the new column count minus one, so
		/// growing from 3 to 4 columns labels the new one "3". Then, for every row up to the last
		/// non-empty one, the font, cell type and formula of the previous column are copied across.
		/// </summary>
		private void HPAdvanceNext()
		{
			sprHouseProperty_Sheet1.ColumnCount += 1;

			// cell width and Label 
			{ var withBlock = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1);
				withBlock.Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
				withBlock.Label = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.ColumnCount) - Conversion.Val("1"));
				withBlock.Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font; }

			int lngRow = 0;
			for (lngRow = 0; lngRow <= sprHouseProperty_Sheet1.NonEmptyRowCount - 1; lngRow++)
			{
				// font
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
				// type
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
				// Formula
				sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
			}
		}

        /// <summary>
        /// Triples the grid's height while it has focus so more rows show; BringToFront keeps it
        /// above the controls it now overlaps.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            // Conversion.Val turns the int height into a double, which is multiplied by 3 and
            // rounded, so 100 becomes 300. The checked cast throws instead of wrapping on
            // overflow.
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3.0));
            sprActiveCintrol.BringToFront();
        }

    /// <summary>
    /// Halves the height, rounding a midpoint to the even neighbour. Both 300 and 301 become 150,
    /// because 150.5 rounds to the even 150.
    /// </summary>
    private void MinimisedSprad(Control sprActiveCintrol)
    {
        // To minimised the height of the spread 
        sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
    }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Builds the Word preview through WordPopulation. Any exception is stored, logged under a
        /// fixed label, passed to ReportErrors, and cleared.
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

        /// <summary>
        /// Requires a PAN, then shows the wait cursor while WordITRV_Preview builds the printable
        /// document.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            this.Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            this.Cursor = Cursors.Default;
        }

		/// <summary>
		/// Shows the business master code form through My.Forms, which keeps one default instance.
		/// Repeated clicks show the same form, and BringToFront raises it above the others.
		/// </summary>
		private void btnBussMaster_Click(object sender, System.EventArgs e)
		{
			ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
			ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}

		private void btnSavePL_Click(object sender, EventArgs e)
		{
			// The balance sheet is saved first, then the P&L, then the detail rows, all for the
			// current assessee and only after a Yes answer.
			if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
			{
				clsSaveData _SaveData = new clsSaveData();
				// The two save calls receive the assessee number as a string, while
				// SavePL_BS_DetailsinFin receives the number itself.
				_SaveData.SaveBSFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
				_SaveData.SavePLFirm24(Conversions.ToString(TPITRMod1.intAssesseeNo));
				SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
			}
		}

		private void btnSaveToComputation_Click(object sender, System.EventArgs e)
		{

			// During an ITR import the save happens without a confirmation prompt and without a
			// success message.
			if (TPITRMod1.blnImportITR)
			{
				clsSaveData objSave = new clsSaveData();
				objSave.SaveToDataBase("5");
				
				// The P&L and balance-sheet details are keyed by the assessee number set by
				// SaveToDataBase, so they must be saved after it.
				SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
				
				objSave = null;
				return;
			}
			else
			{
				// Per the prompt, the existing incomes and tax details in the computation are
				// replaced only when the user answers Yes.
				if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
				{
					clsSaveData objSave = new clsSaveData();
					objSave.SaveToDataBase("5");
					
					SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
					
					objSave = null;
					Interaction.MsgBox("Data Saved Successfully..",MsgBoxStyle.OkOnly);
				}
			}
		}

		private void chkAutoCalculatrDEM_CheckedChanged(object sender, System.EventArgs e)
		{
			if (chkAutoCalculatrDEM.Checked)
			{
				// The setting key ends in "DEP" while the checkbox ends in "DEM". Saved settings
				// are stored under this key.
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", true.ToString());
			}
			else
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", false.ToString());
			}
		}

		/// <summary>
		/// Moving forward past the last cell adds one empty row, so the grid grows as entry
		/// continues.
		/// </summary>
		private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprAuditReport_Sheet1.RowCount += 1;
			}
		}
		
		/// <summary>
		/// As with the other Advance handlers, a forward move past the last cell adds one row. The
		/// same applies to the 54EC, 54GA and 54G grids below.
		/// </summary>
		private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54D_Sheet1.RowCount++;
			}
		}


        /// <summary>
        /// Column 4 of every non-empty row is summed into the 54D total. The 54G and 54GA handlers
        /// below read the same column, while the 54EC handler reads column 3.
        /// txtTotalDeduction54B_TextChanged adds these four totals into the overall claim.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[IntRowNum, 4].Value));
        }
		
		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starting from an empty string is the same as starting from zero, since Val("") is 0.
			txtTotalDeduction54EC.Text = "";
			for (int i = 0; i <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i++)
			{
				txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
			}
		}

        private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54GA_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[IntRowNum, 4].Value));
        }
		
		private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54G_Sheet1.RowCount++;
			}
		}

        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[IntRowNum, 4].Value));
        }

    private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
      // Column 1 is the default for tags not listed below.
      Int16 num1 = 1;
      // ITRDetailsTag holds which detail the shared grid is showing, so the same grid totals a
      // different column for each tag. The switch matches exactly and with case. For example,
      // "PL_OthBadD" sums column 9 and "STCG_Land" sums column 5.
      switch (ITRDetailsTag)
      {
        case "STCG_LandDed":
          num1 = 2;
          break;
        case "LTCG_DeemedInc":
          num1 = 4;
          break;
        case "STCG_Land":
          num1 = 5;
          break;
        case "LTCG_Improve":
          num1 = 3;
          break;
        case "PL_44AE":
          num1 = 4;
          break;
        case "STCG_DeemedCG":
          num1 = 4;
          break;
        case "LTCG_Land":
          num1 = 5;
          break;
        case "PL_OthBadD":
          num1 = 9;
          break;
        case "LTCG_LandDed":
          num1 = 2;
          break;
      }
      txtITRDetails.Text = Conversions.ToString(0);
      // NonEmptyRowCount - 1 is the last row index summed; with 5 filled rows, rows 0 to 4 are
      // added.
      int num3 = (int) Math.Round(unchecked ((double) sprITRDetails_Sheet1.NonEmptyRowCount - 1.0));
      short num4 = 0;
      while ((int) num4 <= num3)
      {
        // Val turns a blank or non-numeric cell into 0, so the total stays numeric.
        txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.GetValue(num4, num1)));
        checked { ++num4; }
      }
    }
		/// <summary>
		/// A forward move past the last cell adds a row to the other-sources grid.
		/// </summary>
		private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext) { sprOSOther_Sheet1.RowCount ++; }
		}
		
		/// <summary>
		/// On focus, the grid is enlarged through TPITRMod1.MaximiseSpread, and on leaving it is
		/// shrunk through TPITRMod1.MinimisedSprad. These are the module versions, not the form's
		/// own private methods with the same names.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

		/// <summary>
		/// Records this grid as TPITRMod1.activeSpread when clicked, as sprPTI_MouseDown does for
		/// its grid.
		/// </summary>
		private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSOther;
		}

		private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// The new row is inserted just after the last non-empty row rather than at the end
				// of the sheet.
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}
		private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// All three totals are reset first because each edit rebuilds them from the full grid.
			txtSchPTIIncome.Text = Conversions.ToString(0);
			txtSchPTITDS.Text = Conversions.ToString(0);
			txtExemptPass.Text = Conversions.ToString(0);
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprPTI_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				// Column 7 is written before it is summed, so the income total and the exempt
				// total both use the net just computed (col 5 minus col 6).
				sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 6].Value));
				txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 8].Value)));

				// Exact, case-sensitive matches on the col 3 text. Only these three codes count
				// toward the exempt pass-through total, and any other text is left out of it.
				if (Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[Conversions.ToInteger(myIndex), 7].Value)));
				}
			}
		}

		private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Records which grid was last clicked, so shared handlers can act on this grid.
			TPITRMod1.activeSpread = sprPTI;
		}

		private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Both totals restart at zero on every cell edit and are rebuilt from all rows, so
			// repeated edits never double count.
			txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			txtSchICDSTotal.Text = Conversions.ToString(0);
			// Only rows up to NonEmptyRowCount are read, so trailing blank rows added by Advance
			// are skipped. The bound is narrowed to short, so the loop assumes the grid stays
			// within short range.
			for (short myIndex = 0; myIndex <= Conversions.ToShort(unchecked(sprSchICDS_Sheet1.NonEmptyRowCount - 1)); myIndex++)
			{
				// Each row's net (col 3) is col 1 minus col 2, e.g. 500 and 120 give 380. The two
				// totals sum cols 1 and 2 separately, so the positive and negative sides stay
				// apart.
				sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value));
				txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 1].Value)));
				txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[Conversions.ToInteger(myIndex), 2].Value)));
			}
			// The two totals are copied into fixed cells of the other-income grid, rows 2 and 3 of
			// column 4, so moving those rows there means changing these indices.
			sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
			sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
		}

        private void sprTDS16A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // This is the same rule as the 26QB sheet, with the columns one to the left. For
            // other-PAN rows it is column 8 minus column 9, and otherwise column 5 plus column 6
            // minus column 9.
            if (string.Compare(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        /// <summary>
        /// Focus enlarges the 16A TDS grid and leaving shrinks it again, through the TPITRMod1
        /// helpers; the 26QB grid below does the same.
        /// </summary>
        private void sprTDS16A_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTDS16A);
        }

        private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // For an "O - Other PAN" row the balance is column 9 minus column 10. For any other
            // row it is column 6 plus column 7 minus column 10. For example, 1000 + 200 - 700
            // gives 500. The result is not floored at zero.
            if (string.Compare(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTDS26QB);
        }

    /// <summary>
    /// Adds the five value boxes into txtTot562x, with blank boxes counted as 0 through Val.
    /// </summary>
    private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
    {
        txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
    }

    /// <summary>
    /// Sums txtOSbnksaving, txtOSTermDeposit, txtOSTaxRefund, txtOSotherinterest and txtOSPassInc
    /// into txtInterestIncome, with blanks as 0. For example, 1200, 5000, 0, 300 and 0 give 6500.
    /// </summary>
    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
        txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
    }
		private void txtTotalDeduction54B_TextChanged(object sender, System.EventArgs e)
		{
			// Despite the handler's name, the 54B total is not part of this sum, which adds only
			// 54D, 54G, 54GA and 54EC.
			txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
		}
    }
}
