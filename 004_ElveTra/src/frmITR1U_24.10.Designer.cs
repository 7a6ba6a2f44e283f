using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR1U_24 : Form
{
    private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtAmtDonationC.Text = Conversions.ToString(0);
        txtELgAmtDonationC.Text = Conversions.ToString(0);
        txtCashDonationC.Text = Conversions.ToString(0);
        txtOthDonationC.Text = Conversions.ToString(0);
        int num = (int)unchecked(spr80GC_Sheet1.NonEmptyRowCount - 1);
        int row = 0;
        while (row <= num)
        {
            txtCashDonationC.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[row, 7].Value));
            txtOthDonationC.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[row, 8].Value));
            txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[row, 9].Value));
            txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[row, 10].Value));
            checked { row++; }
        }
    }

    private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        spr80GC_Sheet1.Cells[e.Row, 9].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 8].Value)));
    }

    private void spr80GC_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GC;
    }

    private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtAmtDonationD.Text = Conversions.ToString(0);
        txtELgAmtDonationD.Text = Conversions.ToString(0);
        txtCashDonationd.Text = Conversions.ToString(0);
        txtOthDonationD.Text = Conversions.ToString(0);
        int num = (int)unchecked(spr80GD_Sheet1.NonEmptyRowCount - 1);
        int row = 0;
        while (row <= num)
        {
            txtCashDonationd.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[row, 7].Value));
            txtOthDonationD.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[row, 8].Value));
            txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[row, 9].Value));
            txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject((object)Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[row, 10].Value));
            checked { row++; }
        }
    }

    private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        spr80GD_Sheet1.Cells[e.Row, 9].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 8].Value)));
    }

    private void spr80GD_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GD;
    }

    private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSchBA;
    }

    private void sprTDS16A_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
    {
    }

    private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprDeduction;
    }

    private void sprTxPayment_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTxPayment;
    }

    private void Label92_Click(object sender, EventArgs e)
    {
        Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%201_Validation%20Rules_AY2024-25_V1.0..pdf#");
    }

    private void btnPrev_Click(object sender, EventArgs e)
    {
        if (ITRTab.SelectedIndex > 0)
        {
            ITRTab.SelectTab(checked(ITRTab.SelectedIndex - 1));
        }
    }

    private void btnNext_Click(object sender, EventArgs e)
    {
        if (ITRTab.SelectedIndex < checked(ITRTab.TabCount - 1))
        {
            ITRTab.SelectTab(checked(ITRTab.SelectedIndex + 1));
        }
    }

    private void PicDSC_Click(object sender, EventArgs e)
    {
    }

    private void lblDITLogin_Click(object sender, EventArgs e)
    {
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
        ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
        ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
    }

    private void lblChrome_Click(object sender, EventArgs e)
    {
        var backgroundWorker = new System.ComponentModel.BackgroundWorker();
        backgroundWorker.DoWork += bwDitLogin_DoWork;
        backgroundWorker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
        backgroundWorker.RunWorkerAsync();
    }

    private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
    {
        ElvaTec.clsLogin _clsLogin = new ElvaTec.clsLogin();
        _clsLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
        _clsLogin.strAY = TPITRMod1.strAY;
        _clsLogin.strPAN = txtPAN.Text;
        _clsLogin.strPWD = strefilingPwd;
        _clsLogin.strXMLFile = TPITRMod1.strITRFile;
        _clsLogin.strWebBrowser = "Chrome";
        _clsLogin.strITR = "ITR-1";
        _clsLogin.strTask = "Upload";
        _clsLogin.DIT_Upload_Return();
    }

    private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
    {
    }

    private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView activeSheet = sprExemptIncome_Sheet1;
            sprExemptIncome_Sheet1.RowCount = checked(activeSheet.RowCount + 1);
        }
    }

    private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprExemptIncome;
    }

    private void txtSal_TextChanged(object sender, EventArgs e)
    {
        txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
    }

    private void txtSalNet_TextChanged(object sender, EventArgs e)
    {
        txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
    }

    private void txtHPRent_TextChanged(object sender, EventArgs e)
    {
        txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
    }

    private void txtHPAnnu_TextChanged(object sender, EventArgs e)
    {
        txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3));
        txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
    }

    private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotalTCS.Text = Conversions.ToString(0);
        short num = checked((short)(sprTCS_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[(int)row, 5].Value)));
            checked { row++; }
        }
        txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
    }

    private void sprTCS_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTCS;
    }

    private void txtTotalTCS_TextChanged(object sender, EventArgs e)
    {
        txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
    }

    private void PicNonEReturnAckno_Click(object sender, EventArgs e)
    {
        AcknowledgementPreview();
    }

    private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTDS26QC.Text = Conversions.ToString(0);
        short num = checked((short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[(int)row, 6].Value)));
            checked { row++; }
        }
        txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
    }

    private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTDS26QC;
    }

    private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
        }
    }

    private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtExemptOth.Text = Conversions.ToString(0);
        short num = checked((short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[(int)row, 2].Value)));
            checked { row++; }
        }
    }

    private void CallDeduction()
    {
        txtDeduction.Text = Conversions.ToString(0);
        txtTotalDeduction.Text = Conversions.ToString(0);
        int num = (int)unchecked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
        int row = 0;
        while (row <= num)
        {
            txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[row, 1].Value)));
            txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[row, 2].Value)));
            checked { row++; }
        }
    }

    private void btnSaveToComputation_Click(object sender, EventArgs e)
    {
        if (TPITRMod1.blnImportITR)
        {
            var saveData = new clsSaveData();
            saveData.SaveToDataBase("1");
        }
        else if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
        {
            var saveData2 = new clsSaveData();
            saveData2.SaveToDataBase("1");
            Interaction.MsgBox("Data Saved Successfully..");
        }
    }

    private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtSalAllow.Text = Conversions.ToString(0);
        short num = checked((short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[(int)row, 2].Value)));
            checked { row++; }
        }
    }

    private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView activeSheet = spr80GGA_Sheet1;
            spr80GGA_Sheet1.RowCount = checked(activeSheet.RowCount + 1);
        }
    }

    private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txt80GGACash.Text = Conversions.ToString(0);
        txt80GGADonation.Text = Conversions.ToString(0);
        txt80GGAEligibleDon.Text = Conversions.ToString(0);
        txt80GGAOthMode.Text = Conversions.ToString(0);
        short num = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)row, 7].Value)));
            txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)row, 8].Value)));
            txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)row, 9].Value)));
            txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)row, 10].Value)));
            checked { row++; }
        }
    }

    private void sprSalAllowance_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprSalAllowance);
    }

    private void sprSalAllowance_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprSalAllowance);
    }

    private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSalAllowance;
    }

    private void sprOS_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprOS);
    }

    private void sprOS_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprOS);
    }

    private void sprOS_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprOS;
    }

    private void sprExemptIncome_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprExemptIncome);
    }

    private void sprExemptIncome_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprExemptIncome);
    }

    private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtOtherIncome.Text = Conversions.ToString(0);
        double num = 0.0;
        short num2 = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num2)
        {
            num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[(int)row, 2].Value));
            checked { row++; }
        }
        txtOtherIncome.Text = Conversions.ToString(num - Conversion.Val(txtDed57iia.Text));
    }

    private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView activeSheet = sprOS_Sheet1;
            sprOS_Sheet1.RowCount = checked(activeSheet.RowCount + 1);
        }
    }

    private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView activeSheet = sprSalAllowance_Sheet1;
            sprSalAllowance_Sheet1.RowCount = checked(activeSheet.RowCount + 1);
        }
    }

    private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        spr80GGA_Sheet1.Cells[e.Row, 9].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value)));
    }

    private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GGA;
    }

    private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtSalNotified89A.Text = Conversions.ToString(0);
        short num = checked((short)(sprSal89A_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num)
        {
            txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[(int)row, 1].Value)));
            checked { row++; }
        }
    }

    private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView activeSheet = sprSal89A_Sheet1;
            sprSal89A_Sheet1.RowCount = checked(activeSheet.RowCount + 1);
        }
    }

    private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", TextCompare: false))
        {
            string text = "89A";
            short row = checked((short)e.Row);
            FarPoint.Win.Spread.SheetView activeSheet = sprOS_Sheet1;
            TPITRMod1.Set80ComboCellTypeText(text, row, ref activeSheet);
            sprOS_Sheet1 = activeSheet;
        }
    }

    private void txtDed57iia_TextChanged(object sender, EventArgs e)
    {
        double num = 0.0;
        short num2 = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
        short row = 0;
        while (row <= num2)
        {
            num += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[(int)row, 2].Value));
            checked { row++; }
        }
        txtOtherIncome.Text = Conversions.ToString(num - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
    }

    private void sprSal89A_MouseDown(object sender, EventArgs e)
    {
        TPITRMod1.activeSpread = sprSal89A;
    }

    private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
    }

    private void cboNewTaxRegime_SelectedIndexChanged(object sender, EventArgs e)
    {
        if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", TextCompare: false) == 0)
        {
            cboNewregmOUT.Text = "No";
        }
        else
        {
            cboNewregmOUT.Text = "Yes";
        }
    }

    private void cboNewregmOUT_SelectedIndexChanged(object sender, EventArgs e)
    {
        if (Operators.CompareString(cboNewregmOUT.Text, "Yes", TextCompare: false) == 0)
        {
            cboNewTaxRegime.Text = "No";
        }
        else
        {
            cboNewTaxRegime.Text = "Yes";
        }
    }

    private void txtITRUSal_TextChanged(object sender, EventArgs e)
    {
        txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
    }

    private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
    {
        txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
        if (Conversion.Val(txtITRURefundClaimed.Text) > 0.0)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
        }
        if (Conversion.Val(txtITRURefundIssue.Text) > 0.0)
        {
            txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
        }
    }

    private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
        }
    }
}
}
