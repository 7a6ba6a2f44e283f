using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4_24 : System.Windows.Forms.Form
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
            foreach (System.Windows.Forms.TabPage tabPage in TabControl1.TabPages)
            {
                object Ctrl = tabPage;
                TPITRMod1.ClearControlText(ref Ctrl);
            }
        }

        private void frmITR4_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            clsReturnFile objReturnFile = new clsReturnFile();
            objReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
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
    }
}
