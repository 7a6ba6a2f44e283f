using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private object GetOtherAllowanceNatureDesc(string strCode)
        {
            object functionReturnValue;

            string strDesc = "";

            switch (strCode ?? "")
            {
                case "10(5)":
                    {
                        strDesc = "Sec 10(5)-Leave Travel allowance";
                        break;
                    }

                case "10(6)":
                    {
                        strDesc = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc";
                        break;
                    }

                case "10(7)":
                    {
                        strDesc = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India";
                        break;
                    }

                case "10(10)":
                    {
                        strDesc = "Sec 10(10)-Death-cum-retirement gratuity received";
                        break;
                    }

                case "10(10A)":
                    {
                        strDesc = "Sec 10(10A)-Commuted value of pension received";
                        break;
                    }

                case "10(10AA)":
                    {
                        strDesc = "Sec 10(10AA)-Earned leave encashment";
                        break;
                    }

                case "10(10B)":
                    {
                        strDesc = "Sec 10(10B)-Retrenchment Compensation received";
                        break;
                    }

                case "10(10C)":
                    {
                        strDesc = "Sec 10(10C)-Amount received on voluntary retirement or termination of service";
                        break;
                    }

                case "10(10CC)":
                    {
                        strDesc = "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite";
                        break;
                    }

                case "10(11)":
                    {
                        strDesc = "Sec 10(11)-Statuory Provident Fund received";
                        break;
                    }

                case "10(12)":
                    {
                        strDesc = "Sec 10(12)-Recognised Provident Fund received";
                        break;
                    }

                case "10(13)":
                    {
                        strDesc = "Sec 10(13)-Approved superannuation fund received";
                        break;
                    }

                case "10(13A)":
                    {
                        strDesc = "Sec 10(13A)-House Rent Allowance";
                        break;
                    }

                case "10(14)(i)":
                case "10(14)(ii)":
                    {
                        strDesc = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment";
                        break;
                    }

                case "10(16)":
                    {
                        strDesc = "Sec 10(16)-Scholarships granted to meet the cost of education";
                        break;
                    }

                case "10(17)":
                    {
                        strDesc = "Sec 10(17)-Allownace MP/MLA/MLC";
                        break;
                    }

                case "10(17A)":
                    {
                        strDesc = "Sec 10(17A)-Award instituted by Government";
                        break;
                    }

                case "10(18)":
                    {
                        strDesc = "Sec 10(18)-Pension received by winner of Param Vir Chakra or Maha Vir Chakra or Vir Chakra or such other gallantry award";
                        break;
                    }

                case "DMDP":
                    {
                        strDesc = "Defense medical disability pension";
                        break;
                    }

                case "OTH":
                    {
                        strDesc = "Any Other";
                        break;
                    }
            }
            functionReturnValue = strDesc;
            return functionReturnValue;
        }
        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }

        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherAllowanceDetails;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }
        private void SetSpreadWidth(short intSheetNo)
        {

            switch (intSheetNo)
            {
                case 0:
                    {
                        sprUnlisted.Width = checked(TabPage1.Width - 50);

                        break;
                    }
                case 2:
                    {
                        sprBalanceSheet.Height = checked(TabPage24.Height - 50);
                        break;
                    }
                case 3:
                    {
                        sprManuAc.Height = checked(TabPage29.Height - 50);
                        sprTrading.Height = checked(TabPage29.Height - 50);
                        break;
                    }
                case 4:
                    {
                        sprPLAccount.Height = checked(TabPage25.Height - 50);
                        break;
                    }

                case 9:
                    {
                        sprSalary.Width = checked(TabPage4.Width - 50);
                        break;
                    }

                case 11:
                    {
                        sprSchBP.Height = checked(TabPage8.Height - 30);
                        break;
                    }

                case 20:
                    {
                        spr80GGA.Width = checked(TabPage10.Width - 50);

                        break;
                    }

                case 23:
                    {
                        sprPTI.Width = checked(TabPage11.Width - 80);
                        break;
                    }

                case 24:
                    {
                        sprTDS26QB.Width = checked(TabPage12.Width - 50);
                        sprTDS16A.Width = checked(TabPage12.Width - 50);
                        sprTCS.Width = checked(TabPage12.Width - 50);
                        break;
                    }

                case 26:
                    {
                        sprSchITR2FAA.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA2.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA3.Width = checked(TabPage18.Width - 50);
                        sprSchITR2FA4.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAB.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAC.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAD.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAE.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAF.Width = checked(TabPage18.Width - 50);
                        sprITR2SchFAG.Width = checked(TabPage18.Width - 50);
                        break;
                    }
                case 27:
                    {
                        sprImmovableAsset.Width = checked(TabPage19.Width - 50);
                        sprAOPDetails.Width = checked(TabPage19.Width - 50);
                        break;
                    }

                case 28:
                    {
                        sprCG112A.Width = checked(TabPage30.Width - 50);
                        break;
                    }

                case 29:
                    {
                        sprCG115AD.Width = checked(TabPage31.Width - 50);
                        break;
                    }

                case 30:
                    {
                        sprVDA.Width = checked(TabPage32.Width - 50);
                        break;
                    }
            }
        }
        private void sprOtherAllowanceDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOtherAllowanceDetails_Sheet1.RowCount += 1;
            }
        }
        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
        }
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object eventSender, EventArgs eventArgs)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void btnSavePL_Click(object eventSender, EventArgs eventArgs)
        {

            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                clsSaveData Ab = new clsSaveData();
                Ab.SaveBSIndOrHUF25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                Ab.SavePLIndOrHUF25( TPITRMod1.intAssesseeNo );
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }


        private void chkAutoCalculatrDEM_CheckedChanged(object eventSender, EventArgs eventArgs)
        {
            if (chkAutoCalculatrDEM.Checked == true)
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            }
            else
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
            }
        }
        private void sprSchAMTC16_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            if (Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC16_Sheet1.Cells[20, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC16_Sheet1.Cells[20, 1].Text = Conversions.ToString(0);
            }

            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                for (short intYear = (short)(7); intYear <= (short)20; intYear++)
                {
                    sprSchAMTC16_Sheet1.Cells[intYear, 5].Value = 0;
                }
            }
            else
            {
                for (short intYear = (short)(7); intYear <= (short)20; intYear++)
                {
                    sprSchAMTC16_Sheet1.Cells[intYear, 3].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[intYear, 1].Value, sprSchAMTC16_Sheet1.Cells[intYear, 2].Value);
                    sprSchAMTC16_Sheet1.Cells[intYear, 5].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[intYear, 3].Value, sprSchAMTC16_Sheet1.Cells[intYear, 4].Value);
                }
            }
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[22, 5].Value));
        }
        private void spr80GA_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);

            for (short i = 0, loopTo = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value);
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GA_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            spr80GA_Sheet1.Cells[eventArgs.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[eventArgs.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[eventArgs.Row, 7].Value);
        }

        private void spr80GB_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {

            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value);
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GB_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            spr80GB_Sheet1.Cells[eventArgs.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[eventArgs.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[eventArgs.Row, 7].Value);
        }

        private void spr80GC_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {

            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value); ;
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GC_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            spr80GC_Sheet1.Cells[eventArgs.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[eventArgs.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[eventArgs.Row, 7].Value);
        }

        private void spr80GD_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value); ;
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GD_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            spr80GD_Sheet1.Cells[eventArgs.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[eventArgs.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[eventArgs.Row, 8].Value);
        }
        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                spr80GGA_Sheet1.RowCount += 1;
            }
        }
    }
}
