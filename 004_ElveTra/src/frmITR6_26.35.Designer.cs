using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString(0);
            txtOS562xii.Text = Conversions.ToString(0);
            short i;
            {
                short stopValue = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= stopValue; i += 1)
                {
                    txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                }
            }

            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562xii.Text));
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            short i;
            {
                short stopValue = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= stopValue; i += 1)
                {
                    txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                }
            }
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }

        private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS2_Sheet1.RowCount += 1;
            }
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;
            txtDTAA.Text = Conversions.ToString(0);
            short maxrow = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= maxrow; i += 1)
            {
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
            }
        }

        private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string tmp;
            tmp = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                tmp = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(tmp, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(tmp, "-")[1]);
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(IntExp57.Text));
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }

            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));

            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text)))));
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text))));
            if (Conversion.Val(txtBalanceRaceHorseIncome.Text) >= 0d)
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
            }

            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0))));
        }

        private void sprManuAc_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprManuAc_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value));
            sprManuAc_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value));
            sprManuAc_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value));
            sprManuAc_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value));
            sprManuAc_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value));
            sprManuAc_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value));
            sprTrading_Sheet1.Cells[40, 6].Value = Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value);
            sprTrading_Change(null, null);
        }

        private void sprFrnCompImmediatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1;
            }
        }

        private void sprFrnCompUltimatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1;
            }
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount += 1;
            }
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG115AD_Sheet1.RowCount += 1;
            }
        }

        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80RA_Sheet1.RowCount += 1;
            }
        }

        private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80RACash.Text = Conversions.ToString(0);
            txt80RADonation.Text = Conversions.ToString(0);
            txt80RAOthMode.Text = Conversions.ToString(0);
            txt80RAEligibleDon.Text = Conversions.ToString(0);
            short i;
            {
                short stopValue = (short)(spr80RA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= stopValue; i += 1)
                {
                    txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                    txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                    txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                    txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
                }
            }
        }

        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);
            short i;
            {
                short stopValue = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= stopValue; i += 1)
                {
                    txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                    txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                    txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                    txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
                }
            }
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
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprSchITR2FA3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }
    }
}
