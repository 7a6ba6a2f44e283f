/*
 * Handles the return toolbar of this form: generating the return JSON, importing a JSON return,
 * showing button tooltips, and growing the deduction grid. Generation runs in a fixed order. It
 * checks the stored revision counter and the license, asks for a target file, calls GenerateJson
 * and then CheckJsonFileForValidation, and finally builds a list of filing notices and
 * cross-schedule mismatches from form fields and Spread grid cells. Import clears the form before
 * ImportFromJson fills it. The shared module TPITRMod1 carries the SQL text, option table,
 * assessee data and chosen file path between these steps and other code.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Stops early on an exhausted revision count, a failed license check or a cancelled
        /// dialog. Otherwise it writes the JSON, validates it, and shows every notice whose
        /// condition holds in one critical message box, or nothing if none hold.
        /// </summary>
        private void PicGenerateJson_Click(object sender, EventArgs e)
        {
            // TPITRMod1.strsql is shared, so any later reader of it sees this query until the next
            // assignment.
            TPITRMod1.strsql = "Select * from DatabaseVersion";
            // Reads Revision from the first row, so the table must hold at least one row.
            // Conversion.Val turns non-numeric text into 0, and the result is rounded to an int. A
            // value of 11 passes the "> 10" test, so the message is shown and nothing is
            // generated; 10 or less continues.
            if (checked((int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString()))) > 10)
            {
                MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Northwind Tax Software - 0000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            else
            {
                // A false result from CheckFreeLicense ends the handler before any dialog opens.
                if (!Connect.CheckFreeLicense(cboReturnCode.Text))
                {
                    return;
                }
                blnSaveReturn = false;
                SaveFileDialog saveFileDialog = new SaveFileDialog();
                // The option row is looked up three times by the same filter. The initial folder
                // is set only when a 'XMLFolder' row exists and names an existing directory;
                // otherwise the dialog uses its own default.
                if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                {
                    saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                saveFileDialog.FilterIndex = 0;
                // The suggested name is the trimmed assessee name, an underscore, the PAN text, a
                // tag picked by return type index, and the first four characters of strAY. Index 1
                // gives "6R", 2 gives "6T", 3 gives "6C", and any other index, including 0 or -1,
                // gives plain "6".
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
                // Cancel leaves strITRFile unchanged and writes nothing.
                if (saveFileDialog.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                // The chosen path is stored in the shared module before generation, so other code
                // can find the written file.
                TPITRMod1.strITRFile = saveFileDialog.FileName;
                // Validation reads the file just produced, so GenerateJson must run first.
                GenerateJson(saveFileDialog.FileName);
                CheckJsonFileForValidation(1);
                // Collects all notices; each entry ends with CRLF so the message box lists one per
                // line.
                string strmsg = "";
                // These four tests form one else-if chain, so at most one of them adds a line. The
                // 92E notice appears only when the section text matches none of the three section
                // codes. The match is case-sensitive because TextCompare is false.
                if (Operators.CompareString(cboSectionCurrAY.Text, "115BAA", TextCompare: false) == 0)
                {
                    strmsg += "* Form 10-IC is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAA of the Income Tax Act,1961.\r\n";
                }
                else if (Operators.CompareString(cboSectionCurrAY.Text, "115BA", TextCompare: false) == 0)
                {
                    strmsg += "* Form 10-IB is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BA of the Income Tax Act,1961.\r\n";
                }
                else if (Operators.CompareString(cboSectionCurrAY.Text, "115BAB", TextCompare: false) == 0)
                {
                    strmsg += "* Form 10-IE is required to filed on or before due date of filing of return of income, if a Domestic Company chooses to pay tax under Section 115BAB of the Income Tax Act,1961.\r\n";
                }
                else if (chk92E.Checked)
                {
                    strmsg += "* If assessee is liable to audit u/s 92E as per the Income Tax Return, then Form 3CEB is required to be uploaded on or before due date\r\n";
                }
                // Conversion.Val on a null or blank cell gives 0, so an empty cell adds no notice.
                // The same holds for the other cell tests below.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[3, 4].Value)) != 0.0)
                {
                    strmsg += "* In case assesee is showing capital gain/loss on slump sale basis , form 3CEA is required to be uploaded on or before due date .\r\n";
                }
                // The non-short-circuit & evaluates both operands. The notice needs a non-zero VIA
                // amount and a return code starting with "12".
                if (Conversion.Val(txtDeductVIAII.Text) != 0.0 & cboReturnCode.Text.StartsWith("12"))
                {
                    strmsg += "* Part C - Deduction can be claimed if the return is filed on or before the due date specified u/s 139(1)\r\n";
                }
                if (Conversion.Val(txtDeduction10A.Text) != 0.0)
                {
                    strmsg += "* Deduction u/s 10AA is claimed in the Income Tax Return if Form 56F is filed\r\n";
                }
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    strmsg += "* If assesse claiming relief u/s 90 & 91 then it is mandatory to file form 67\r\n";
                }
                // Compares the two amounts as numbers parsed from the text boxes; blank text
                // counts as 0.
                if (Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text))
                {
                    strmsg += "* It is mandatory to file form 29B if tax as per MAT is more than tax as per Normal provisions of the act.\r\n";
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[15, 5].Value)) != 0.0)
                {
                    strmsg += "* If income is declared in section 44DA then it is mandatory to upload Audit report u/s 44DA in Form 3CE on or before due date .\r\n";
                }
                // The upper bound is the non-empty row count minus one, so an empty grid gives -1
                // and the loop body never runs.
                int num = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                int num2 = 0;
                while (num2 <= num)
                {
                    // Only rows whose column 3 is exactly "Yes" are checked. Column 2 is the
                    // account number, trimmed and with single quotes doubled before it goes into
                    // the SQL literal.
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[num2, 3].Text, "Yes", TextCompare: false) == 0)
                    {
                        // The subquery finds other assessees holding the same account number and
                        // excludes the current intAssesseeNo.
                        TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[num2, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                        string text = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                        // A non-empty name means the account is also recorded under another
                        // assessee, and that name is quoted in the notice.
                        if (Operators.CompareString(text.ToString(), "", TextCompare: false) != 0)
                        {
                            strmsg = strmsg + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + text + "' please check.\r\n";
                        }
                    }
                    num2 = checked(num2 + 1);
                }
                // num3 sums only the positive values in column 6, rows 2 to 12 of the P&L grid.
                // For example, cells holding 100, -50 and 30 give 130.
                double num3 = 0.0;
                int num4 = 2;
                do
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[num4, 6].Value)) > 0.0)
                    {
                        num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[num4, 6].Value));
                    }
                    num4 = checked(num4 + 1);
                }
                while (num4 <= 12);
                num3 = Conversions.ToDouble(Operators.AddObject(num3, Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[13, 5].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[13, 5].Value)))));
                // The right side is the sum of Schedule BP column 5, rows 4, 5, 6, 7 and 30. For
                // example, num3 = 130 against a sum of 200 adds a notice quoting 130 and 200; 200
                // or more adds nothing.
                if (num3 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)))
                {
                    strmsg = strmsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(num3).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value))).ToString() + "\r\n\r\n";
                }
                // Repeats the check using the P&L total in row 13, column 6 instead of the
                // row-by-row sum. Both checks can fire, so two notices with different P&L figures
                // may appear.
                if (Operators.ConditionalCompareObjectLess(Operators.AddObject(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)), Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[13, 5].Value)) < 0.0, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[13, 5].Value)))), Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)), TextCompare: false))
                {
                    strmsg = strmsg + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value))).ToString() + "\r\n\r\n";
                }
                // BP row 4, column 5 must not exceed the total annual letable value entered for
                // house property.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    strmsg = strmsg + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[4, 5].Value)).ToString() + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text).ToString() + "\r\n\r\n";
                }
                int num5 = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
                for (this.i = 4; this.i <= num5; this.i = checked(this.i + 1))
                {
                    num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, this.i].Value));
                }
                int num6 = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
                for (this.i = 4; this.i <= num6; this.i = checked(this.i + 1))
                {
                    num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, this.i].Value));
                }
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[16, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[23, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[38, 4].Value));
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[7, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[27, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[42, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[61, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[76, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[88, 4].Value));
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[3, 3].Value));
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDPM_Sheet1.Cells[6, 3].Value));
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[2, 7].Value));
                num3 = num3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDOA_Sheet1.Cells[5, 7].Value));
                // Fires only for a positive BP row 5 amount that is larger than txtCGC3. A zero or
                // negative amount never adds this line. Unlike its neighbours, this entry has no
                // leading asterisk and ends with a single CRLF.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) > Conversion.Val(txtCGC3.Text) && Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)) > 0.0)
                {
                    strmsg = strmsg + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, 5].Value)).ToString() + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text).ToString() + "\r\n";
                }
                // BP row 6 is compared with the sum of the two other-source totals. For example,
                // 500 against 300 + 100 adds a notice quoting 500 and 400.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    strmsg = strmsg + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 5].Value)).ToString() + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)).ToString() + "\r\n\r\n";
                }
                // BP row 30 must not exceed the Schedule EI total.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)) > Conversion.Val(txtISchEITotal.Text))
                {
                    strmsg = strmsg + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)).ToString() + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n\r\n";
                }
                // The & binds tighter than &&, so this reads as (Original & code starting "12-")
                // && 234F fee equal to 0. A blank fee box counts as 0.
                if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtInt234F.Text) == 0.0)
                {
                    strmsg += " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                }
                // The message box is shown only when at least one notice was added; a clean return
                // ends silently.
                if (Operators.CompareString(strmsg, "", TextCompare: false) != 0)
                {
                    Interaction.MsgBox(strmsg, MsgBoxStyle.Critical);
                }
            }
        }

        /// <summary>
        /// Shows the wait cursor while the file dialog is open and the import runs, and restores
        /// the default cursor afterwards on both paths.
        /// </summary>
        private void PicImportXML_Click(object sender, EventArgs e)
        {
            Cursor = Cursors.WaitCursor;
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.DefaultExt = ".json";
            openFileDialog.Filter = "json File (*.json)|*.json";
            if (openFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                // The form is cleared before import so values from the previous return do not stay
                // in fields the JSON leaves empty.
                ClearForm();
                ImportFromJson(openFileDialog.FileName);
                // The blue label marks the current data as coming from an imported file.
                lblFillFrom.Text = "Fill From Import json";
                lblFillFrom.ForeColor = Color.Blue;
            }
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Each MouseEnter handler below sets the tooltip text, including the shortcut key, on its
        /// toolbar picture when the pointer enters it.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        /// <summary>
        /// This handler sets the tooltip on PicGenerateJson, not on a control named after the
        /// handler.
        /// </summary>
        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate XML [F6]");
        }

        /// <summary>
        /// The tooltip is set on PicImportJson.
        /// </summary>
        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import XML File [F10]");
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

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        /// <summary>
        /// When the user advances forward past the last cell of the deduction grid, one empty row
        /// is appended so entry can go on; advancing backward changes nothing.
        /// </summary>
        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Both locals point to the same sheet, so the row count is read and written on one
                // SheetView.
                SheetView sprDeduction_Sheet = sprDeduction_Sheet1;
                SheetView sheetView = sprDeduction_Sheet;
                sheetView.RowCount = checked(sheetView.RowCount + 1);
            }
        }
    }
}
