using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversion.Val(0).ToString();
            txtOS562xii.Text = Conversion.Val(0).ToString();
            var loopTo = (short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                txtOSOthers.Text = Conversion.Val(txtOSOthers.Text) + Conversion.Val(this.sprOSOther_Sheet1.Cells[i, 1].Value) + "";
            txtOSOthers.Text = Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562xii.Text) + "";
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text) + "";
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversion.Val(0).ToString();
            var loopTo = (short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                txtIncChrgAtSpecialRate.Text = Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.sprOSSI_Sheet1.Cells[i, 1].Value) + "";
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            this.txtOSTotSI.Text = Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtWinningfromgame115BBJ.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + "";
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text) + "";
        }

        private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprOS2_Sheet1.RowCount += 1;
            }
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;

            txtDTAA.Text = Conversion.Val(0).ToString();

            var loopTo = (short)(this.sprOS2_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
                txtDTAA.Text = Conversion.Val(txtDTAA.Text) + Conversion.Val(this.sprOS2_Sheet1.Cells[i, 0].Value) + "";
        }

        private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strTax;
            strTax = "";
            if (this.sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strTax = this.sprOS2_Sheet1.Cells[e.Row, 2].Text;
                this.sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strTax, "-", -1, Constants.vbBinaryCompare)[1 - 1]);
                this.sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strTax, "-", -1, Constants.vbBinaryCompare)[2 - 1]);
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(IntExp57.Text) + "";
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text) + "";
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversion.Val(txtIncomeFrmOthSrc.Text) + "";
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversion.Val(0).ToString();
            }
            else
            {
                txtOtherIncome.Text = Conversion.Val(0).ToString();
                this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversion.Val(-1 * Conversion.Val(txtIncomeFrmOthSrc.Text)).ToString();
                this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            this.txtIncSplRate.Text = Conversion.Val(this.txtOSTotSI.Text) + "";
            this.txtOtherIncomeOthSource.Text = (Conversion.Val(this.txtOSTotSI.Text) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0d, 0, Conversion.Val(this.txtIncomeFrmOthSrc.Text)))).ToString();
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            this.txtBalanceRaceHorseIncome.Text = Conversion.Val(this.txtReceiptRaceHorse.Text) - Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Conversion.Val(this.txtOSDed58RaceHor.Text) + Conversion.Val(this.txtOSDed59RaceHor.Text) + "";
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            this.txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));

            if (Conversion.Val(this.txtBalanceRaceHorseIncome.Text) >= 0d)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(this.txtBalanceRaceHorseIncome.Text);
            }
            this.txtOtherSourceIncome.Text = (Conversion.Val(this.txtOtherIncomeOthSource.Text) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(this.txtBalanceRaceHorseIncome.Text), 0))).ToString();
        }

        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
        {
            this.txtNetAgriIncome.Text = Conversion.Val(this.txtGrossAgri.Text) - Conversion.Val(this.txtExpenditureIncome.Text) - Conversion.Val(this.txtUnabsorbedAgriIncome.Text) + Conversion.Val(this.txtNetAgriIncRelateToRule7.Text) + "";
        }

        private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprOtherExemptDetails_Sheet1.RowCount += 1;
            }
        }

        private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtOtherExemptIncome.Text = "";
            var loopTo = (short)(this.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                this.txtOtherExemptIncome.Text = Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.sprOtherExemptDetails_Sheet1.Cells[i, 2].Value) + "";
        }

        private void sprManuAc_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // total1
            this.sprManuAc_Sheet1.Cells[3, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[1, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[2, 6].Value)).ToString();

            // total2
            this.sprManuAc_Sheet1.Cells[10, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[7, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[8, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[9, 6].Value)).ToString();

            // total3
            this.sprManuAc_Sheet1.Cells[18, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[12, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[13, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[14, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[15, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[16, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[17, 6].Value)).ToString();

            this.sprManuAc_Sheet1.Cells[19, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[3, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[4, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[5, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[10, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[18, 6].Value)).ToString();

            this.sprManuAc_Sheet1.Cells[23, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[21, 6].Value) + Conversion.Val(this.sprManuAc_Sheet1.Cells[22, 6].Value)).ToString();

            this.sprManuAc_Sheet1.Cells[24, 6].Text = (Conversion.Val(this.sprManuAc_Sheet1.Cells[19, 6].Value) - Conversion.Val(this.sprManuAc_Sheet1.Cells[23, 6].Value)).ToString();

            this.sprTrading_Sheet1.Cells[40, 6].Value = Conversion.Val(this.sprManuAc_Sheet1.Cells[24, 6].Value);
            this.sprTrading_Change(null, null);
        }

        private void sprFrnCompImmediatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1;
            }
        }

        private void sprFrnCompUltimatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1;
            }
        }

        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            this.spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(this.spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(this.spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprCG112A_Sheet1.RowCount += 1;
            }
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprCG115AD_Sheet1.RowCount += 1;
            }
        }

        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80RA_Sheet1.RowCount += 1;
            }
        }

        private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txt80RACash.Text = Conversion.Val(0).ToString();
            this.txt80RADonation.Text = Conversion.Val(0).ToString();
            this.txt80RAOthMode.Text = Conversion.Val(0).ToString();
            this.txt80RAEligibleDon.Text = Conversion.Val(0).ToString();
            var loopTo = (short)(this.spr80RA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                this.txt80RACash.Text = Conversion.Val(this.txt80RACash.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[i, 6].Value) + "";
                this.txt80RAOthMode.Text = Conversion.Val(this.txt80RAOthMode.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[i, 7].Value) + "";
                this.txt80RADonation.Text = Conversion.Val(this.txt80RADonation.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[i, 8].Value) + "";
                this.txt80RAEligibleDon.Text = Conversion.Val(this.txt80RAEligibleDon.Text) + Conversion.Val(this.spr80RA_Sheet1.Cells[i, 9].Value) + "";
            }
        }

        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GGA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txt80GGACash.Text = Conversion.Val("0").ToString();
            this.txt80GGADonation.Text = Conversion.Val("0").ToString();
            this.txt80GGAEligibleDon.Text = Conversion.Val("0").ToString();
            this.txt80GGAOthMode.Text = Conversion.Val("0").ToString();
            var loopTo = (short)(this.spr80GGA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                this.txt80GGACash.Text = Conversion.Val(this.txt80GGACash.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 7].Value) + "";
                this.txt80GGAOthMode.Text = Conversion.Val(this.txt80GGAOthMode.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 8].Value) + "";
                this.txt80GGADonation.Text = Conversion.Val(this.txt80GGADonation.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 9].Value) + "";
                this.txt80GGAEligibleDon.Text = Conversion.Val(this.txt80GGAEligibleDon.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 10].Value) + "";
            }
        }

        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            this.spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(this.spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(this.spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprHoldingStatus_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprHoldingStatus);
        }

        private void sprHoldingStatus_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprHoldingStatus);
        }

        private void sprBusiness_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprBusiness);
        }

        private void sprBusiness_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprBusiness);
        }

        private void sprShareHolder_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprShareHolder);
        }

        private void sprShareHolder_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprShareHolder);
        }

        private void sprOwnership_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOwnership);
        }

        private void sprOwnership_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOwnership);
        }

        private void sprOSSI_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOSSI);
        }

        private void sprOSSI_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOSSI);
        }

        private void sprOS2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOS2);
        }

        private void sprOS2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOS2);
        }

        private void spr80GA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GA);
        }

        private void spr80GA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GA);
        }

        private void spr80GB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GB);
        }

        private void spr80GB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GB);
        }

        private void spr80GC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GC);
        }

        private void spr80GC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GC);
        }

        private void spr80GD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GD);
        }

        private void spr80GD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GD);
        }

        private void sprIncChargebleIT3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprIncChargebleIT3);
        }

        private void sprIncChargebleIT3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprIncChargebleIT3);
        }

        private void sprEIagri_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprOtherExemptDetails_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOtherExemptDetails);
        }

        private void sprOtherExemptDetails_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOtherExemptDetails);
        }

        private void sprOtherExemptDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprEmtDTAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEmtDTAA);
        }

        private void sprEmtDTAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEmtDTAA);
        }

        private void sprEmtDTAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprSchICDS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchICDS);
        }

        private void sprSchICDS_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchICDS);
        }

        private void sprSchICDS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchICDS;
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTCS);
        }

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprSchITR2FA2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchITR2FA2;
        }

        private void sprSchITR2FA4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchITR2FA4;
        }

        private void sprSchITR2FA3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchITR2FA3;
        }

        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAD;
        }

        private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAF;
        }
    }
}
