using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOSOthers.Text = Conversions.ToString(0);
			txtOS562xii.Text = Conversions.ToString(0);
			short num = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[(int)num2, 1].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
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
			short num = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[(int)num2, 1].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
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
				FarPoint.Win.Spread.SheetView sheetView = sprOS2_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short num = 0;
			txtDTAA.Text = Conversions.ToString(0);
			short num2 = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
			num = 0;
			while (true)
			{
				short num3 = num;
				short num4 = num2;
				if (num3 > num4)
				{
					break;
				}
				txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[(int)num, 0].Value)));
				unchecked
				{
					num = (short)(num + 1);
				}
			}
		}

		private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				text = sprOS2_Sheet1.Cells[e.Row, 2].Text;
				sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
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
			if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0.0)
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
			txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
		}

		private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
		{
			txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
		}

		private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
		{
			txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
			if (Conversion.Val(txtBalanceRaceHorseIncome.Text) >= 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
			}
			txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
		}

		private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
		}

		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

		private void sprManuAc_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprManuAc_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[1, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[2, 6].Value)));
			sprManuAc_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[7, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[9, 6].Value)));
			sprManuAc_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[12, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[13, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[14, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[15, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[17, 6].Value)));
			sprManuAc_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[4, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[18, 6].Value)));
			sprManuAc_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[21, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[22, 6].Value)));
			sprManuAc_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[19, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[23, 6].Value)));
			sprTrading_Sheet1.Cells[40, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[24, 6].Value));
			sprTrading_Change(null, null);
		}

		private void sprFrnCompImmediatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprFrnCompImmediatePrntCompDtls_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprFrnCompUltimatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprFrnCompUltimatePrntCompDtls_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 7].Value));
		}

		private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprCG112A_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprCG115AD_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = spr80RA_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80RACash.Text = Conversions.ToString(0);
			txt80RADonation.Text = Conversions.ToString(0);
			txt80RAOthMode.Text = Conversions.ToString(0);
			txt80RAEligibleDon.Text = Conversions.ToString(0);
			short num = checked((short)(spr80RA_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[(int)num2, 6].Value)));
				txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[(int)num2, 7].Value)));
				txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[(int)num2, 8].Value)));
				txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[(int)num2, 9].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

		private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = spr80GGA_Sheet1;
				FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
				sheetView.RowCount = checked(sheetView2.RowCount + 1);
			}
		}

		private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			short num = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)num2, 7].Value)));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)num2, 8].Value)));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)num2, 9].Value)));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[(int)num2, 10].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value));
		}

		private void spr80RA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80RA);
		}

		private void spr80RA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80RA);
		}

		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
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

		private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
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

		private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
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

		private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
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

		private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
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

		private void sprTCS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTCS;
		}

		private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA2;
		}

		private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA4;
		}

		private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA3;
		}

		private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}

		private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAE;
		}

		private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAF;
		}
	}
}
