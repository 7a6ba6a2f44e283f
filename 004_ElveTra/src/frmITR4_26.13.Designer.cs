using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) - Conversion.Val(txtSalAllow.Text));
        }

        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            txtDeductionUs16.Text = Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
        }

        private void txtFinPartner_TextChanged(object sender, EventArgs e)
        {
            txtFinTotCapi.Text = Conversions.ToString(Conversion.Val(txtFinPartner.Text) + Conversion.Val(txtFinSecured.Text) + Conversion.Val(txtFinUnsecured.Text) + Conversion.Val(txtFinAdvance.Text) + Conversion.Val(txtFinSundryCre.Text) + Conversion.Val(txtFinLia.Text));
        }

        private void txtFinFixed_TextChanged(object sender, EventArgs e)
        {
            txtFinTotAsset.Text = Conversions.ToString(Conversion.Val(txtFinFixed.Text) + Conversion.Val(txtFinInvest.Text) + Conversion.Val(txtFinInventory.Text) + Conversion.Val(txtFinDebtors.Text) + Conversion.Val(txtFinBankBalance.Text) + Conversion.Val(txtFinCash.Text) + Conversion.Val(txtFinLoans.Text) + Conversion.Val(txtFinOtherAsset.Text));
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        private void sprTDSOnOthThanSal_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDSOnOthThanSal);
        }

        private void sprTDSOnOthThanSal_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDSOnOthThanSal);
        }

        private void sprTDSOnOthThanSal_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnOthThanSal;
        }

        private void sprExemptIncome_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprExemptIncome_Sheet1.RowCount += 1;
        }

        private void sprExemptIncome_Change(object sender, ChangeEventArgs e)
        {
            txtExemptOth.Text = Conversions.ToString(0);
            var loopTo = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(sprExemptIncome_Sheet1.Cells[i, 2].Value));
        }

        private void sprTDS26QC_Change(object sender, ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0);
            var loopTo = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(sprTDS26QC_Sheet1.Cells[i, 5].Value));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QC;
        }

        private void sprTDS26QC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        private void CallDeduction()
        {
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);
            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        private void sprGST_Change(object sender, ChangeEventArgs e)
        {
            txtGSTTot.Text = Conversions.ToString(0);
            var loopTo = (short)(sprGST_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtGSTTot.Text = Conversions.ToString(Conversion.Val(txtGSTTot.Text) + Conversion.Val(sprGST_Sheet1.Cells[i, 1].Value));
        }

        private void sprGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprGST_Sheet1.RowCount += 1;
        }

        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {

            if (TPITRMod1.blnImportITR == true)
            {
                clsSaveData objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("4");
            }
            else
            {
                if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {

                    clsSaveData objSaveData = new clsSaveData();
                    objSaveData.SaveToDataBase("4");
                    Interaction.MsgBox("Data Saved Successfully..");

                }
            }
        }

        private void sprTDS26QC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            sprTDS26QC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 3].Value) + Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 4].Value) - Conversion.Val(sprTDS26QC_Sheet1.Cells[e.Row, 5].Value);
        }

        private void sprSalAllowance_Change(object sender, ChangeEventArgs e)
        {
            txtSalAllow.Text = Conversions.ToString(0);
            var loopTo = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Value));
        }

        private void sprOS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS_Sheet1.RowCount += 1;
            }
        }

        private void sprOS_Change(object sender, ChangeEventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            double OtherInc = 0.0;
            var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                OtherInc += Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);

            txtOtherIncom.Text = Conversions.ToString(OtherInc - Conversion.Val(txtDed57iia.Text));
        }

        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }

        private void sprExemptIncome_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprExemptIncome);
        }

        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDeduction);
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtDed57iia_TextChanged(object sender, EventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            double OtherInc = 0.0;
            var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                OtherInc += Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);

            txtOtherIncom.Text = Conversions.ToString(OtherInc - Conversion.Val(txtDed57iia.Text));
        }

        private void sprSalAllowance_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSalAllowance_Sheet1.RowCount += 1;
            }
        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
        }

        private void sprHRACalculation_Change(object sender, ChangeEventArgs e)
        {
            double LeaseAmt;
            LeaseAmt = 0.0;
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0.0)
            {
                LeaseAmt = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1);
            }

            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value) - LeaseAmt;

            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0.0)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            }

            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4));
            }

            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
        }

        private double GetMinimum(double a, double b, double c)
        {
            double _rtn = a;
            if (b < _rtn)
                _rtn = b;
            if (c < _rtn)
                _rtn = c;
            return _rtn;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
        }

        private void sprGST_AnnotationModeEnding(object sender, AnnotationModeEventArgs e)
        {
        }

        private void spr80DD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DD_Sheet1.RowCount += 1;
            }
        }

        private void spr80DD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void spr80U_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80U_Sheet1.RowCount += 1;
            }
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
            }
        }

        private void txtGTOother_TextChanged(object sender, EventArgs e)
        {
            txtGTO44AD.Text = Conversions.ToString(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOCash.Text) + Conversion.Val(txtGTOother.Text));
        }

        private void txtGTO44ADAOther_TextChanged(object sender, EventArgs e)
        {
            txtGTO44ADA.Text = Conversions.ToString(Conversion.Val(txtGTO44ADAaccount.Text) + Conversion.Val(txtGTO44ADACash.Text) + Conversion.Val(txtGTO44ADAOther.Text));
        }

        private void spr80DHealthIns1a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns1b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1b_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2a_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns2b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2b_Sheet1.RowCount += 1;
            }
        }

        private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        private void sprInt80EEB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEB_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EEA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EEA_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80EE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80EE_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80E_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprInt80E_Sheet1.RowCount += 1;
            }
        }

        private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        private void sprInt80E_Change(object sender, ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            var loopTo = (short)(sprInt80E_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value));
        }

        private void sprInt80EE_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            var loopTo = (short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value));
        }

        private void sprInt80EEA_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            var loopTo = (short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value));
        }
    }
}
