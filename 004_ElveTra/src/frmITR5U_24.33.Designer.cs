using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);
            for (int line = checked(sprSchICDS_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                sprSchICDS_Sheet1.Cells[lnCnt, 3].Value = Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 2].Value);
                txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 1].Value));
                txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[lnCnt, 2].Value));
            }

            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }
        
        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            for (int line = checked(sprPTI_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                sprPTI_Sheet1.Cells[lnCnt, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 8].Value));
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
        
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(5);
            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            My.MyProject.Forms.frmWebBrowser.lblName.Text = txtOrgName.Text;
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }
            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            BackgroundWorker bwDitLogin = new BackgroundWorker();
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            var dit = new ElvaTec.clsLogin
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-5",
                strTask = "Upload"
            };
            dit.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSur25.Text));
        }
        
        private void sprSchICDS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
            }
        }

        private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchICDS;
        }

        private void sprExempt_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
            }
        }

        private void sprExempt_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOtherExemptIncome.Text = Conversions.ToString(0);
            for (int line = checked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(sprOtherExemptDetails_Sheet1.Cells[lnCnt, 2].Value));
            }
        }

        private void picFin_Click(object sender, EventArgs e)
        {
            Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
        }

        private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
        {
            txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
        }
        
        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
            }
        }

        private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80RACash.Text = Conversions.ToString(0);
            txt80RADonation.Text = Conversions.ToString(0);
            txt80RAOthMode.Text = Conversions.ToString(0);
            txt80RAEligibleDon.Text = Conversions.ToString(0);
            for (int line = checked(spr80RA_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[lnCnt, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[lnCnt, 7].Value));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[lnCnt, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[lnCnt, 9].Value));
            }
        }
        
        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);
            for (int line = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[lnCnt, 7].Value));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[lnCnt, 8].Value));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[lnCnt, 9].Value));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[lnCnt, 10].Value));
            }
        }
            
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            FarPoint.Win.Spread.CellType.ButtonCellType StcgDTAA = new FarPoint.Win.Spread.CellType.ButtonCellType();
            StcgDTAA.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[61, 4].CellType = StcgDTAA;
            sprSTCG_Sheet1.Cells[61, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            sprSTCG_Change(null, null);
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }
        
        private void spr80P_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80P_Sheet1.RowCount = checked(spr80P_Sheet1.RowCount + 1);
            }
        }

        private void spr80P_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80PTotal.Text = Conversions.ToString(0);
            txt80PEligiAmt.Text = Conversions.ToString(0);
            for (int line = checked(spr80P_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txt80PTotal.Text = Conversions.ToString(Conversion.Val(txt80PTotal.Text) + Conversion.Val(spr80P_Sheet1.Cells[lnCnt, 2].Value));
                txt80PEligiAmt.Text = Conversions.ToString(Conversion.Val(txt80PEligiAmt.Text) + Conversion.Val(spr80P_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            for (int line = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

        private void sprDeduct9_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduct9_Sheet1.RowCount = checked(sprDeduct9_Sheet1.RowCount + 1);
            }
        }
        
        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' " + "AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
            var table = Connect.GetTable(TPITRMod1.strsql);
            if (table.Rows.Count > 0)
            {
                txtAuditorMembershipNo.Text = table.Rows[0]["Col11"].ToString();
                mskAuditorPAN.Text = table.Rows[0]["Col4"].ToString();
                txtAuditorNameProprietorshipFirm.Text = table.Rows[0]["Col5"].ToString();
            }
        }

        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoCalculatrDEM.Checked)
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            else
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
        }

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

        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString(0);
            for (int line = checked(sprOSOther_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[lnCnt, 1].Value));
            }

            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562XII.Text));
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            for (int line = checked(sprOSSI_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[lnCnt, 1].Value));
            }
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
        }
        
        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text))));
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0))));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0.0)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                txtOSLoss.Text = Conversions.ToString(0);
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                txtOSLoss.Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = 0;
            }

            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text)))));
        }
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSOther_Sheet1.RowCount = checked(sprOSOther_Sheet1.RowCount + 1);
            }
        }

        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount = checked(sprOSSI_Sheet1.RowCount + 1);
            }
        }
        
        private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS2_Sheet1.RowCount = checked(sprOS2_Sheet1.RowCount + 1);
            }
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short lnCnt = 0;
            txtDTAA.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (lnCnt = 0; lnCnt <= loopTo; lnCnt = checked((short)unchecked(lnCnt + 1)))
            {
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[lnCnt, 0].Value));
            }
        }

        private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountry = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strCountry = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strCountry, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strCountry, "-")[1]);
            }
        }
    }
}
