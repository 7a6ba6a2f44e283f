using System;
using System.Collections;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4_26 : Form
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
            spr80cccPensionfund_Sheet1.RowCount = 0;
            spr80cccPensionfund_Sheet1.RowCount = 1;
            sprPRANNo_Sheet1.RowCount = 0;
            sprPRANNo_Sheet1.RowCount = 1;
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
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
            checked
            {
                for (int lastRow = sprHRACalculation_Sheet1.NonEmptyRowCount - 1, i = 0; i <= lastRow; i++)
                {
                    sprHRACalculation_Sheet1.Cells[i, 1].Text = "";
                }
                for (int lastRow = sprHouseProperty_Sheet1.NonEmptyRowCount - 1, i = 0; i <= lastRow; i++)
                {
                    sprHouseProperty_Sheet1.Cells[i, 1].Text = "";
                    sprHouseProperty_Sheet1.Cells[i, 2].Text = "";
                }
            }
            sprITR2CoOwnerProp_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 1;
            sprTenantDetails_Sheet1.RowCount = 0;
            sprTenantDetails_Sheet1.RowCount = 1;
            IEnumerator enumerator = default(IEnumerator);
            try
            {
                enumerator = TabControl1.TabPages.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    object i = (TabPage)enumerator.Current;
                    TPITRMod1.ClearControlText(ref i);
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
        }

        private void frmITR4_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile returnfile = new clsReturnFile();
            returnfile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void frmITR4S_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        private void FillHPInterestonBorrowedcapital()
        {
            TPITRMod1.strsql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            DataTable rstHPIntBrwCapital = Connect.GetTable(TPITRMod1.strsql);
            if (rstHPIntBrwCapital.Rows.Count > 0)
            {
                checked
                {
                    for (int lastRow = rstHPIntBrwCapital.Rows.Count - 1, j = 0; j <= lastRow; j++)
                    {
                        if (j >= sprHPInterest_Sheet1.RowCount)
                        {
                            SheetView sheet = sprHPInterest_Sheet1;
                            sheet.RowCount = sheet.RowCount + 1;
                        }
                        sprHPInterest_Sheet1.Cells[j, 0].Text = RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["HPNo"]).ToString();
                        sprHPInterest_Sheet1.Cells[j, 1].Text = RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["InterestFrom"]).ToString();
                        sprHPInterest_Sheet1.Cells[j, 2].Text = RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["BankName"]).ToString();
                        sprHPInterest_Sheet1.Cells[j, 3].Text = RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["LoanACNo"]).ToString();
                        if (Information.IsDate(RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["LoanSanctionDate"]).ToString()))
                        {
                            sprHPInterest_Sheet1.Cells[j, 4].Text = RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["LoanSanctionDate"]).ToString();
                        }
                        sprHPInterest_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["LoanTotAmt"]).ToString()));
                        sprHPInterest_Sheet1.Cells[j, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["LoanOutStandingAmt"]).ToString()));
                        sprHPInterest_Sheet1.Cells[j, 7].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(rstHPIntBrwCapital.Rows[j]["IntAmt"]).ToString()));
                    }
                }
            }
            sprHPInterest_Change(null, null);
        }

        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='" + "80E" + "'";
            DataTable rstSection80EEADetails = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                if (bln80EDetails)
                {
                    for (int lastRow = rstSection80EEADetails.Rows.Count - 1, j = 0; j <= lastRow; j++)
                    {
                        if (j >= sprInt80E_Sheet1.RowCount - 1)
                        {
                            SheetView sheet = sprInt80E_Sheet1;
                            sheet.RowCount = sheet.RowCount + 1;
                        }
                        sprInt80E_Sheet1.Cells[j, 0].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTakenFrom"]).ToString();
                        sprInt80E_Sheet1.Cells[j, 1].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["BankName"]).ToString();
                        sprInt80E_Sheet1.Cells[j, 2].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanACNo"]).ToString();
                        sprInt80E_Sheet1.Cells[j, 3].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanSanctionDate"]).ToString();
                        sprInt80E_Sheet1.Cells[j, 4].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTotAmt"]).ToString())));
                        sprInt80E_Sheet1.Cells[j, 5].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanOutSandingAmt"]).ToString())));
                        sprInt80E_Sheet1.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanIntAmt"]).ToString())));
                    }
                    sprInt80E_Change(null, null);
                }
            }
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='" + "80EE" + "'";
            rstSection80EEADetails = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEDetails)
            {
                checked
                {
                    for (int lastRow = rstSection80EEADetails.Rows.Count - 1, j = 0; j <= lastRow; j++)
                    {
                        if (j >= sprInt80EE_Sheet1.RowCount - 1)
                        {
                            SheetView sheet = sprInt80EE_Sheet1;
                            sheet.RowCount = sheet.RowCount + 1;
                        }
                        sprInt80EE_Sheet1.Cells[j, 0].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTakenFrom"]).ToString();
                        sprInt80EE_Sheet1.Cells[j, 1].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["BankName"]).ToString();
                        sprInt80EE_Sheet1.Cells[j, 2].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanACNo"]).ToString();
                        sprInt80EE_Sheet1.Cells[j, 3].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanSanctionDate"]).ToString();
                        sprInt80EE_Sheet1.Cells[j, 4].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTotAmt"]).ToString())));
                        sprInt80EE_Sheet1.Cells[j, 5].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanOutSandingAmt"]).ToString())));
                        sprInt80EE_Sheet1.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanIntAmt"]).ToString())));
                    }
                    sprInt80EE_Change(null, null);
                }
            }
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='" + "80EEA" + "'";
            rstSection80EEADetails = Connect.GetTable(TPITRMod1.strsql);
            txt80EEAStampValue.Text = "";
            if (bln80EEADetails)
            {
                checked
                {
                    for (int lastRow = rstSection80EEADetails.Rows.Count - 1, j = 0; j <= lastRow; j++)
                    {
                        if (j >= sprInt80EEA_Sheet1.RowCount - 1)
                        {
                            SheetView sheet = sprInt80EEA_Sheet1;
                            sheet.RowCount = sheet.RowCount + 1;
                        }
                        txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["PropertyStampValue"]).ToString()));
                        sprInt80EEA_Sheet1.Cells[j, 0].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTakenFrom"]).ToString();
                        sprInt80EEA_Sheet1.Cells[j, 1].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["BankName"]).ToString();
                        sprInt80EEA_Sheet1.Cells[j, 2].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanACNo"]).ToString();
                        sprInt80EEA_Sheet1.Cells[j, 3].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanSanctionDate"]).ToString();
                        sprInt80EEA_Sheet1.Cells[j, 4].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTotAmt"]).ToString())));
                        sprInt80EEA_Sheet1.Cells[j, 5].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanOutSandingAmt"]).ToString())));
                        sprInt80EEA_Sheet1.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanIntAmt"]).ToString())));
                    }
                    sprInt80EEA_Change(null, null);
                }
            }
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='" + "80EEB" + "'";
            rstSection80EEADetails = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEBDetails)
            {
                checked
                {
                    for (int lastRow = rstSection80EEADetails.Rows.Count - 1, j = 0; j <= lastRow; j++)
                    {
                        if (j >= sprInt80EEB_Sheet1.RowCount - 1)
                        {
                            SheetView sheet = sprInt80EEB_Sheet1;
                            sheet.RowCount = sheet.RowCount + 1;
                        }
                        sprInt80EEB_Sheet1.Cells[j, 0].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTakenFrom"]).ToString();
                        sprInt80EEB_Sheet1.Cells[j, 1].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["BankName"]).ToString();
                        sprInt80EEB_Sheet1.Cells[j, 2].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanACNo"]).ToString();
                        sprInt80EEB_Sheet1.Cells[j, 3].Text = RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanSanctionDate"]).ToString();
                        sprInt80EEB_Sheet1.Cells[j, 4].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanTotAmt"]).ToString())));
                        sprInt80EEB_Sheet1.Cells[j, 5].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanOutSandingAmt"]).ToString())));
                        sprInt80EEB_Sheet1.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(rstSection80EEADetails.Rows[j]["LoanIntAmt"]).ToString())));
                        sprInt80EEB_Sheet1.Cells[j, 7].Value = rstSection80EEADetails.Rows[j]["VehicleRegNo"].ToString();
                    }
                    sprInt80EEB_Change(null, null);
                }
            }
        }
    }
}
