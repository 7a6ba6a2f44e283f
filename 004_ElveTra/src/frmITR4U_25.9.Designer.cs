using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {
        private void ClearForm()
        {
            sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, true);
            sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            sprTaxPayment_Sheet1.ClearRange(0, 0, sprTaxPayment_Sheet1.NonEmptyRowCount, sprTaxPayment_Sheet1.NonEmptyColumnCount, true);
            sprNatureOfBusiness_Sheet1.ClearRange(0, 0, sprNatureOfBusiness_Sheet1.NonEmptyRowCount, sprNatureOfBusiness_Sheet1.NonEmptyColumnCount, true);
            spr44AE_Sheet1.ClearRange(0, 0, spr44AE_Sheet1.NonEmptyRowCount, spr44AE_Sheet1.NonEmptyColumnCount, true);
            sprTDSOnSalary_Sheet1.ClearRange(0, 0, sprTDSOnSalary_Sheet1.NonEmptyRowCount, sprTDSOnSalary_Sheet1.NonEmptyColumnCount, true);
            sprTDSOnOthThanSal_Sheet1.ClearRange(0, 0, sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount, sprTDSOnOthThanSal_Sheet1.NonEmptyColumnCount, true);
            sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, true);
            sprTDS26QC_Sheet1.RowCount = 0;
            sprTDS26QC_Sheet1.RowCount = 1;
            sprOS_Sheet1.RowCount = 0;
            sprOS_Sheet1.RowCount = 1;

            sprSalAllowance_Sheet1.RowCount = 0;
            sprSalAllowance_Sheet1.RowCount = 1;

            sprExemptIncome_Sheet1.RowCount = 0;
            sprExemptIncome_Sheet1.RowCount = 1;

            sprSal89A_Sheet1.RowCount = 0;
            sprSal89A_Sheet1.RowCount = 1;
            spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, true);
            spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, true);
            spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, true);
            spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, true);
            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, true);
            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
            sprGST_Sheet1.RowCount = 0;
            sprGST_Sheet1.RowCount = 2;
            spr80GGC_Sheet1.ClearRange(0, 0, spr80GGC_Sheet1.NonEmptyRowCount, spr80GGC_Sheet1.NonEmptyColumnCount, true);
            spr80DD_Sheet1.ClearRange(0, 0, spr80DD_Sheet1.NonEmptyRowCount, spr80DD_Sheet1.NonEmptyColumnCount, true);
            spr80U_Sheet1.ClearRange(0, 0, spr80U_Sheet1.NonEmptyRowCount, spr80U_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
            sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);
            sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
            short i;
            var loopTo = (short)(sprHRACalculation_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
                sprHRACalculation_Sheet1.Cells[i, 1].Text = "";
            var loopTo1 = TabControl1.TabPages.GetEnumerator();
            while (loopTo1.MoveNext())
            {
                object c = loopTo1.Current;
                TPITRMod1.ClearControlText(ref c);
                var ctl = (System.Windows.Forms.TabPage)c;
            }
        }

        private void frmITR4_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            var objclsReturnFile = new clsReturnFile();
            objclsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void frmITR4S_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == System.Windows.Forms.Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80E'";
            var loanTable = Connect.GetTable(TPITRMod1.strsql);
            short i;
            FarPoint.Win.Spread.SheetView argsheet = null;
            if (bln80EDetails)
            {
                var loopTo1 = (short)(loanTable.Rows.Count - 1);
                for (i = 0; i <= loopTo1; i++)
                {
                    if (i >= sprInt80E_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView argsheet1 = sprInt80E_Sheet1;
                        FarPoint.Win.Spread.SheetView tmp1_sheet = argsheet1;
                        tmp1_sheet.RowCount += 1;
                        argsheet = tmp1_sheet;
                    }

                    sprInt80E_Sheet1.Cells[i, 0].Text = loanTable.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80E_Sheet1.Cells[i, 1].Text = loanTable.Rows[i]["BankName"].ToString();
                    sprInt80E_Sheet1.Cells[i, 2].Text = loanTable.Rows[i]["LoanACNo"].ToString();
                    sprInt80E_Sheet1.Cells[i, 3].Text = loanTable.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80E_Sheet1.Cells[i, 4].Value = Conversion.Val(loanTable.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(loanTable.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80E_Sheet1.Cells[i, 6].Value = Conversion.Val(loanTable.Rows[i]["LoanIntAmt"].ToString());
                }

                sprInt80E_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EE'";
            loanTable = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEDetails)
            {
                var loopTo2 = (short)(loanTable.Rows.Count - 1);
                for (i = 0; i <= loopTo2; i++)
                {
                    if (i >= sprInt80EE_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView argsheet2 = sprInt80EE_Sheet1;
                        FarPoint.Win.Spread.SheetView tmp2_sheet = argsheet2;
                        tmp2_sheet.RowCount += 1;
                        argsheet = tmp2_sheet;
                    }

                    sprInt80EE_Sheet1.Cells[i, 0].Text = loanTable.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 1].Text = loanTable.Rows[i]["BankName"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 2].Text = loanTable.Rows[i]["LoanACNo"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 3].Text = loanTable.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 4].Value = Conversion.Val(loanTable.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(loanTable.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[i, 6].Value = Conversion.Val(loanTable.Rows[i]["LoanIntAmt"].ToString());
                }

                sprInt80EE_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEA'";
            loanTable = Connect.GetTable(TPITRMod1.strsql);
            txt80EEAStampValue.Text = "";
            if (bln80EEADetails)
            {
                var loopTo3 = (short)(loanTable.Rows.Count - 1);
                for (i = 0; i <= loopTo3; i++)
                {
                    if (i >= sprInt80EEA_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView argsheet3 = sprInt80EEA_Sheet1;
                        FarPoint.Win.Spread.SheetView tmp3_sheet = argsheet3;
                        tmp3_sheet.RowCount += 1;
                        argsheet = tmp3_sheet;
                    }

                    txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text)
                        + Conversion.Val(loanTable.Rows[i]["PropertyStampValue"].ToString()));
                    sprInt80EEA_Sheet1.Cells[i, 0].Text = loanTable.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 1].Text = loanTable.Rows[i]["BankName"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 2].Text = loanTable.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 3].Text = loanTable.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 4].Value = Conversion.Val(loanTable.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(loanTable.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[i, 6].Value = Conversion.Val(loanTable.Rows[i]["LoanIntAmt"].ToString());
                }

                sprInt80EEA_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEB'";
            loanTable = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEBDetails)
            {
                var loopTo4 = (short)(loanTable.Rows.Count - 1);
                for (i = 0; i <= loopTo4; i++)
                {
                    if (i >= sprInt80EEB_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView argsheet4 = sprInt80EEB_Sheet1;
                        FarPoint.Win.Spread.SheetView tmp4_sheet = argsheet4;
                        tmp4_sheet.RowCount += 1;
                        argsheet = tmp4_sheet;
                    }

                    sprInt80EEB_Sheet1.Cells[i, 0].Text = loanTable.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 1].Text = loanTable.Rows[i]["BankName"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 2].Text = loanTable.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 3].Text = loanTable.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 4].Value = Conversion.Val(loanTable.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(loanTable.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 6].Value = Conversion.Val(loanTable.Rows[i]["LoanIntAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 7].Value = loanTable.Rows[i]["VehicleRegNo"].ToString();
                }

                sprInt80EEB_Change(null, null);
            }
        }

        private void Fill80CCEDetails()
        {
            try
            {
                System.Data.DataTable mData = new System.Data.DataTable();
                string strSection = "";
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
                mData = Connect.GetTable(TPITRMod1.strsql);
                var loopTo = mData.Rows.Count - 1;
                for (int i = 0; i <= loopTo; i++)
                {
                    strSection = mData.Rows[i]["InvestmentDesc"].ToString();
                    if (!(strSection.Contains("80CCD(1)") | strSection.Contains("80CCC")))
                    {
                        if (i >= spr80CDetails_Sheet1.RowCount - 1)
                        {
                            var argsheet = spr80CDetails_Sheet1;
                            var tmp0_sheet = argsheet;
                            tmp0_sheet.RowCount += 1;
                        }

                        spr80CDetails_Sheet1.Cells[i, 0].Value = mData.Rows[i]["InvestmentAmt"].ToString();
                        spr80CDetails_Sheet1.Cells[i, 1].Text = mData.Rows[i]["InvestmentOthInfo"].ToString();
                    }
                }

                spr80CDetails_Change(null, null);
            }
            catch (Exception ex)
            {
                string myStr = "frmITR-4 - Fill80CCEDetails()";
                ClsError.LogError(ref myStr);
                ClsError.ReportErrors();
            }
        }
    }
}
