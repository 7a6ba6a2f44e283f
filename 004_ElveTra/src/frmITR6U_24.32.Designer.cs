using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FAA_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			this.sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprSchITR2FA2_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
				this.sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			this.sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA3_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
				this.sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			this.sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA4_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-");
			if (flag)
			{
				str = this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
				this.sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			this.sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprITR2SchFAE_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string str = "";
			bool flag = this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-");
			if (flag)
			{
				str = this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			this.sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FAA;
		}

		private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprTDS16A_Sheet1;
				sheetView.RowCount += 1;
			}
		}

		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprTDS26QB_Sheet1;
				sheetView.RowCount += 1;
			}
		}

		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprTCS_Sheet1;
				sheetView.RowCount += 1;
			}
		}

		private void sprTCS_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalTCS.Text = "";
			int num2 = this.sprTCS_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= num2; i++)
			{
				this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 8].Value)));
				bool flag2 = Operators.CompareString(this.sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0;
				if (flag2)
				{
					this.sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 8].Value));
				}
				bool flag3 = Operators.CompareString(this.sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0;
				if (flag3)
				{
					this.sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 7].Value));
				}
				bool flag4 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTCS_Sheet1.Cells[i, 10].Value)) < 0.0;
				if (flag4)
				{
					this.sprTCS_Sheet1.Cells[i, 10].Value = 0;
				}
			}
		}

		private void sprTDS16A_Change(object sender, ChangeEventArgs e)
		{
			this.txtTDS16A.Text = "";
			int num2 = this.sprTDS16A_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= num2; i++)
			{
				this.txtTDS16A.Text = Conversions.ToString(Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[i, 9].Value)));
			}
		}

		private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
		{
			this.txtSellerTDS.Text = Conversions.ToString(0);
			int num2 = this.sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= num2; i++)
			{
				this.txtSellerTDS.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Operators.AddObject(Conversion.Val(this.txtSellerTDS.Text), this.sprTDS26QB_Sheet1.Cells[i, 10].Value)));
			}
		}

		private void sprBBSDetail_Advance(object sender, AdvanceEventArgs e)
		{
			bool advanceNext = e.AdvanceNext;
			if (advanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = this.sprBBSDetail_Sheet1;
				sheetView.RowCount += 1;
			}
		}

		private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
		{
			this.txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(this.txtPGFromBusiness.Text) + Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) + Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) + Conversion.Val(this.txt115BBG.Text));
		}

		private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtHousePropIncome.Text) >= 0.0;
			if (flag)
			{
				this.txtHPIncome.Text = Conversions.ToString(Conversion.Val(this.txtHousePropIncome.Text));
				this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(this.txtHousePropIncome.Text);
				this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
			}
			else
			{
				this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = -Conversion.Val(this.txtHousePropIncome.Text);
				this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
				this.txtHPIncome.Text = Conversions.ToString(0);
			}
			this.sprCurrYearSetoff_Change(null, null);
		}

		private void txtIncSplRate_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
		}

		private void txtTotalSch10AA_TextChanged(object sender, EventArgs e)
		{
			this.txtDeduction10A.Text = Conversions.ToString(Conversion.Val(this.txtTotalSch10AA.Text));
		}

		private void txtSTGCAppRate_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(this.txtSTCG15Per.Text) + Conversion.Val(this.txtSTCG30Per.Text) + Conversion.Val(this.txtSTGCAppRate.Text) + Conversion.Val(this.txtSTCGDTAARate.Text));
		}

		private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtLTCG15Per.Text) + Conversion.Val(this.txtLTCG20Per.Text) + Conversion.Val(this.txtLTCGDTAARate.Text) > 0.0;
			if (flag)
			{
				this.txtLTCG.Text = Conversions.ToString(Conversion.Val(this.txtLTCG15Per.Text) + Conversion.Val(this.txtLTCG20Per.Text) + Conversion.Val(this.txtLTCGDTAARate.Text));
			}
			else
			{
				this.txtLTCG.Text = Conversions.ToString(0);
			}
		}

		private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text) > 0.0;
			if (flag)
			{
				this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text));
			}
			else
			{
				this.txtCGIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtAmtTaxCredUs115JAA_TextChanged(object sender, EventArgs e)
		{
			this.txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(this.txtAmtTaxCredUs115JAA.Text));
		}

		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief90.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text));
		}

		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief91.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text));
		}

		private void txtTDS16A_TextChanged(object sender, EventArgs e)
		{
			this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(this.txtSellerTDS.Text));
		}

		private void txtSellerTDS_TextChanged(object sender, EventArgs e)
		{
			this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(this.txtSellerTDS.Text));
		}

		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
		}

		private void txtRaceHorseIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
		}

		private void txtTotalOtherSourceIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtTotalCGTI.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
		}

		private void txtHPIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtTotalCGTI.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
		}

		private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtTotalCGTI.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
		}

		private void txtTotalCGTI_TextChanged(object sender, EventArgs e)
		{
			this.txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(this.txtBusinessIncome.Text) + Conversion.Val(this.txtTotalCGTI.Text) + Conversion.Val(this.txtTotalOtherSourceIncome.Text));
		}

		private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
		{
			this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(this.txtDeductVIAII.Text));
		}

		private void txtDeductVIAII_TextChanged(object sender, EventArgs e)
		{
			this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(this.txtDeductVIAII.Text));
		}

		private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text) < 0.0;
			if (flag)
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text));
			}
		}

		private void txtDeduction10A_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text) < 0.0;
			if (flag)
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text));
			}
		}

		private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text) < 0.0;
			if (flag)
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(0);
			}
			else
			{
				this.txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtDeduction10A.Text) - Conversion.Val(this.txtDeductionChapVIA.Text));
			}
		}

		private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtBalanceTotalIncome.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtBalanceTotalIncome.Text)));
			bool flag = Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text) > 0.0;
			if (flag)
			{
				this.txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text));
			}
			else
			{
				this.txtIncChargeableNormalRate.Text = Conversions.ToString(0);
			}
		}

		private void txtSchSITotalIncome_TextChanged(object sender, EventArgs e)
		{
			bool flag = Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text) > 0.0;
			if (flag)
			{
				this.txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text));
			}
			else
			{
				this.txtIncChargeableNormalRate.Text = Conversions.ToString(0);
			}
		}

		private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtdeemedEducation.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text)) * 0.04));
			this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text) + Conversion.Val(this.txtdeemedEducation.Text));
		}
	}
}
