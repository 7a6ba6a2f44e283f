using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
    private void PicGenerateJson_Click(object sender, EventArgs e)
    {
        TPITRMod1.strsql = "Select * from DatabaseVersion";
        if (Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10.0)
        {
            MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Software Co. - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            return;
        }
        if (Connect.CheckFreeLicense(cboReturnCode.Text))
        {
            blnSaveReturn = false;
            SaveFileDialog saveFileDialog = new SaveFileDialog();
            if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
            {
                saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
            }
            saveFileDialog.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
            saveFileDialog.FilterIndex = 0;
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
            if (saveFileDialog.ShowDialog() != DialogResult.Cancel)
            {
                TPITRMod1.strITRFile = saveFileDialog.FileName;
                GenerateJson(saveFileDialog.FileName);
                CheckJsonFileForValidation(1);
                string text = "";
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

                if (Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value) != 0.0)
                {
                    text += "* In case assesee is showing capital gain/loss on slump sale basis , form 3CEA is required to be uploaded on or before due date .\r\n";
                }

                if (!(Conversion.Val(txtDeductVIAII.Text) == 0.0 | !cboReturnCode.Text.StartsWith("12")))
                {
                    text += "* Part C - Deduction can be claimed if the return is filed on or before the due date specified u/s 139(1)\r\n";
                }

                if (Conversion.Val(txtDeduction10A.Text) != 0.0)
                {
                    text += "* Deduction u/s 10AA is claimed in the Income Tax Return if Form 56F is filed\r\n";
                }

                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    text += "* If assesse claiming relief u/s 90 & 91 then it is mandatory to file form 67\r\n";
                }

                if (Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text))
                {
                    text += "* It is mandatory to file form 29B if tax as per MAT is more than tax as per Normal provisions of the act.\r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) != 0.0)
                {
                    text += "* If income is declared in section 44DA then it is mandatory to upload Audit report u/s 44DA in Form 3CE on or before due date .\r\n";
                }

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
                if (num3 < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value))
                {
                    text = text + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(num3).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)) + "\r\n\r\n";
                }

                if (Operators.ConditionalCompareObjectLess(Operators.AddObject(Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value), Interaction.IIf(Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value) < 0.0, 0, Conversion.Val(sprIndPL_Sheet1.Cells[13, 5].Value))), Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value), TextCompare: false))
                {
                    text = text + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(sprPLAccount_Sheet1.Cells[13, 6].Value).ToString() + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value)) + "\r\n\r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + "\r\n\r\n";
                }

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
                if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0.0)
                {
                    text = text + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + "\r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + "  should be fully offered in Schedule Other Sources Rs. " + (Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text)) + "\r\n\r\n";
                }

                if (Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) > Conversion.Val(txtISchEITotal.Text))
                {
                    text = text + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text) + "\r\n\r\n";
                }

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

    private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
    }

    private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
    {
        ToolTip1.SetToolTip(PicGenerateJson, "Generate XML [F6]");
    }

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

    private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
            sheetView.RowCount = checked(sheetView.RowCount + 1);
        }
    }
}
