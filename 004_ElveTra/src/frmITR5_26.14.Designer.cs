using System;
using System.Data;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Data.SqlTypes;
using System.Data.SqlClient;
using System.Diagnostics.Eventing;
using System.Runtime.CompilerServices;
using Microsoft.Win32.SafeHandles;
using Microsoft.VisualBasic.Logging;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Microsoft.VisualBasic.FileIO;

namespace ElveTra
{
    public partial class frmITR5_26
    {
        private void PicGenerateXML_Click(object sender, System.EventArgs e)
        {
            {
                var withBlock = this;
                try
                {
                    if ((Operators.CompareString(TPITRMod1.strAY, "2027-28", false) >= 0) && TPITRMod1.OldITRMsg())
                    {
                        return;
                    }

                    TPITRMod1.strsql = "Select * from DatabaseVersion";
                    if ((int)Math.Round(Conversion.Val(Connect.GetTable(TPITRMod1.strsql).Rows[0]["Revision"].ToString())) > 10)
                    {
                        MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Software Services Private Limited - 000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
                    }

                    if (Connect.CheckFreeLicense(cboReturnCode.Text) == false)
                        return;
                    blnSaveReturn = false;
                    var objSave = new SaveFileDialog();
                    if (TPITRMod1.dtOption.Rows.Count > 0)
                    {
                        if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
                        {
                            if (Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                            {
                                objSave.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                            }
                        }
                    }

                    objSave.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                    objSave.FilterIndex = 0;
                    if (cboReturnType.SelectedIndex == 1) // Revised
                    {
                        objSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + Operators.ConcatenateObject(Operators.ConcatenateObject(txtPAN.Text, 5), "_R") + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 2)  // Updated
                    {
                        objSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + Operators.ConcatenateObject(Operators.ConcatenateObject(txtPAN.Text, 5), "_T") + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else if (cboReturnType.SelectedIndex == 3)  // Belated
                    {
                        objSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + Operators.ConcatenateObject(Operators.ConcatenateObject(txtPAN.Text, 5), "_D") + Strings.Left(TPITRMod1.strAY, 4);
                    }
                    else
                    {
                        objSave.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + Operators.ConcatenateObject(Operators.ConcatenateObject(txtPAN.Text, 5), "_") + Strings.Left(TPITRMod1.strAY, 4);
                    }

                    if (objSave.ShowDialog() == DialogResult.Cancel)
                    {
                        return;
                    }
                    TPITRMod1.strITRFile = objSave.FileName;
                    GenerateJson(objSave.FileName);
                    CheckXMLFileForValidation(1);
                    string strMessage = "";
                    double TotalSalaryIncome;
                    var loopTo = Conversions.ToShort(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                    for (short intRow = 0; intRow <= loopTo; intRow++)
                    {
                        if (Operators.CompareString(sprSchBA_Sheet1.Cells[intRow, 3].Text, "Yes", false) == 0)
                        {
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[intRow, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                            string strAssesseeName = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
                            if (Operators.CompareString(strAssesseeName.ToString(), "", false) != 0)
                            {
                                strMessage = strMessage + "*. Bank A/C entered for Refund Details is also assign to Assessee.'" + strAssesseeName.ToString() + "' please check.";
                            }
                        }
                    }

                    {
                        TotalSalaryIncome = 0d;
                        if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 7].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[121, 7].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[124, 7].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[125, 7].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[126, 7].Value) == 0d & Conversion.Val(sprBalanceSheet_Sheet1.Cells[127, 7].Value) == 0d)
                        {
                            strMessage = strMessage + "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9).\r\n";
                        }

                        double TotalIncome = 0d;
                        {
                            var withBlock1 = sprPLAccount_Sheet1;
                            var loopTo1 = (short)12;
                            for (short intCount = 2; intCount <= loopTo1; intCount++)
                            {
                                if (Conversion.Val(withBlock1.Cells[intCount, 6].Value) > 0d)
                                {
                                    TotalIncome = TotalIncome + Conversion.Val(withBlock1.Cells[intCount, 6].Value);
                                }
                            }

                            if (TotalIncome < Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) & Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) > 0d)
                                strMessage = strMessage + "* Income/Receipts credited to P and L A/c have been Rs." + Conversion.Val(withBlock1.Cells[13, 6].Value) + " should be same as Schedule BP Sr.No (3 + 5) Rs." + (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value)) + "\r\n";
                        }
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) > Conversion.Val(txtTotalAnnualLetableValue.Text))
                            strMessage = strMessage + "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) + "  should be fully offered in Schedule HP Rs. " + Conversion.Val(txtTotalAnnualLetableValue.Text) + "\r\n";
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > Conversion.Val(txtCGC3.Text) & Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) > 0d)
                            strMessage = strMessage + "Amount reduced in sl no A3b Capital Gain in schedule BP" + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + " cannot be more than the income offered in schedule CG" + Conversion.Val(txtCGC3.Text) + "\r\n";
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) > Conversion.Val(txtOtherGrossIncome.Text) + Conversion.Val(txtOSTotSI.Text))
                            strMessage = strMessage + "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) + "  should be fully offered in Schedule Other Sources Rs. " + Conversion.Val(txtOtherGrossIncome.Text) + "\r\n";
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) > Conversion.Val(txtISchEITotal.Text) - Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtGrossAgri.Text))
                            strMessage = strMessage + "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " + Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + "  should be fully offered in Schedule EI Rs. " + Conversion.Val(txtISchEITotal.Text) + "\r\n";
                        if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0) & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtInt234F.Text) == 0d)
                        {
                            strMessage = strMessage + " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                        }

                        if (Operators.CompareString(cboStatus.Text, "AOP/BOI", false) == 0 & Operators.CompareString(cboSubStatus.Text, "Any Other AOP/BOI", false) == 0)
                        {
                            if (sprMemberInfo_Sheet1.NonEmptyRowCount == 0)
                            {
                                strMessage = strMessage + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                            }

                            {
                                var withBlock2 = this;
                                var loopTo2 = sprMemberInfo_Sheet1.NonEmptyRowCount - 1;
                                for (withBlock2.i = 0; withBlock2.i <= loopTo2; withBlock2.i++)
                                    TotalSalaryIncome += Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 5].Value);
                            }

                            if (TotalSalaryIncome != 100d)
                            {
                                strMessage = strMessage + "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate.";
                            }
                        }

                        if (Operators.CompareString(strMessage, "", false) != 0)
                        {
                            Interaction.MsgBox(strMessage, MsgBoxStyle.Critical);
                        }
                    }

                }
                catch (Exception ex)
                {
                    string StrModule = "frmITR5 - PicGenerateXML_Click";
                    ClsError.LogError(ref StrModule);
                    ClsError.ReportErrors();
                }
            }
        }

        private void PicImportXML_Click(object sender, System.EventArgs e)
        {
            var objOpen = new OpenFileDialog();
            objOpen.DefaultExt = ".json";
            objOpen.Filter = "json File (*.json)|*.json";
            if (objOpen.ShowDialog() != DialogResult.Cancel)
            {
                ClearForm();
                ImportFromJson(objOpen.FileName);
                lblFillFrom.Text = "Form json File";
                lblFillFrom.ForeColor = Color.Blue;
                btnSaveToComputation.Visible = true;
            }
        }

        private void PicValidateData_Click(object sender, System.EventArgs e)
        {
            CheckXMLFileForValidation(0);
        }

        private void picValidateXML_Click(object sender, System.EventArgs e)
        {
            var objValidation = new JsonValidationSW();
            objValidation.ITRSelection("5", "");
        }

        public frmITR5_26()
        {
            Load += new System.EventHandler(this.frmITR5_Load);
            FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmITR5_FormClosing);
            KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR516_KeyDown);
            InitializeComponent();
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
        }

        private void PicFillFrmComputation_Click(object sender, System.EventArgs e)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                ClearForm();
                FillFromDataBase();
                this.Cursor = Cursors.Default;
                lblFillFrom.Text = "Filled From Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
            catch (Exception ex)
            {
                string StrModule = "frmITR5 - PicFillFrmComputation_Click";
                ClsError.LogError(ref StrModule);
                ClsError.ReportErrors();
            }
        }

        private void frmITR5_FormClosing(object sender, FormClosingEventArgs e)
        {
            var objCmn = new clsReturnFile();
            objCmn.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void frmITR516_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case var @case when @case == System.Windows.Forms.Keys.F2:
                    {
                        PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case1 when case1 == System.Windows.Forms.Keys.F3:
                    {
                        PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case2 when case2 == System.Windows.Forms.Keys.F4:
                    {
                        PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case3 when case3 == System.Windows.Forms.Keys.F5:
                    {
                        PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case4 when case4 == System.Windows.Forms.Keys.F6:
                    {
                        PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case5 when case5 == System.Windows.Forms.Keys.F7:
                    {
                        picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case6 when case6 == System.Windows.Forms.Keys.F8:
                    {
                        PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case7 when case7 == System.Windows.Forms.Keys.F9:
                    {
                        PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case8 when case8 == System.Windows.Forms.Keys.F10:
                    {
                        PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case9 when case9 == System.Windows.Forms.Keys.F11:
                    {
                        PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
                        break;
                    }

                case var case10 when case10 == System.Windows.Forms.Keys.Escape:
                    {
                        ProjectData.EndApp();
                        break;
                    }
            }
        }

        private void SchLossRemCYLA()
        {
            {
                var withBlock = sprCurrYearSetoff_Sheet1;
                withBlock.Cells[14, 2].Value = Conversion.Val(txtHPLoss.Text) - Conversion.Val(withBlock.Cells[13, 2].Value);
                withBlock.Cells[14, 3].Value = Conversion.Val(txtBPLoss.Text) - Conversion.Val(withBlock.Cells[13, 3].Value);
                withBlock.Cells[14, 4].Value = Conversion.Val(txtOSLoss.Text) - Conversion.Val(withBlock.Cells[13, 4].Value);
            }
        }

        private void txtHPLoss_TextChanged(object sender, System.EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void txtBPLoss_TextChanged(object sender, System.EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void txtOSLoss_TextChanged(object sender, System.EventArgs e)
        {
            SchLossRemCYLA();
        }

        private void mskShareAOP_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(mskShareAOP.Text) > 100d)
            {
                MessageBox.Show("Percentage should be less than or equal to 100");
                mskShareAOP.Text = "";
            }
        }
    }
}
