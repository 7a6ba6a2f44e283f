using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtSchSITotalIncome.Text) < 0)
            {
				txtSchSITotalIncome.Text = Conversions.ToString(0);
            }

			if (blnNewTaxRegime)
            {
				TPITRMod1.dblExemptionSlab = 300000;
            }

			txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
			
			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0)
            {
				txtAggregateIncome.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0)
			{
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
			}
            else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0)
            {
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
			}
            else
            {
				txtAggregateIncome.Text = Conversions.ToString(0);
			}

			txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
			{
				txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
			}
			else
			{
				txtAMTTotInc.Text = Conversions.ToString(0);
			}
		}

		private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
		}

		private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
		{
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}

		private void txtRebate87A_TextChanged(object sender, EventArgs e)
		{
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
		}

		private void txtRelief89_TextChanged(object sender, EventArgs e)
		{
			txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
		}

		private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
		{
            if (Conversion.Val(txtGrossTaxLiability.Text) > Conversion.Val(txtdeemedTax.Text))
            {
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
			}
            else
            {
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
			}

			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));

			if (Conversion.Val(Conversions.ToDouble(Conversion.Val(txtGrossTaxLiability.Text)) - Conversion.Val(txtTotalRelief.Text)) > 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}

			sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
			sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
		}

		private void txtTaxInc17_TextChanged(object sender, EventArgs e)
		{
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
		}

		private void txtTotalRelief_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(Conversions.ToDouble(Conversion.Val(txtGrossTaxLiability.Text)) - Conversion.Val(txtTotalRelief.Text)) > 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
		}

		private void txtInt234A_TextChanged(object sender, EventArgs e)
		{
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
		}

		private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
		{
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}

		private void txtTotalInterest_TextChanged(object sender, EventArgs e)
		{
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}

		private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}

		private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
		{
			txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text));
		}

		private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0)
			{
				txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
				sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = "";
			}
			else
			{
				txtOtherIncome.Text = Conversions.ToString(0);
				sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
			}

			txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));

			txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
		}

		private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
		{
			txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
		}

		private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
		{
			txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
			txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
		}

		private void txtCashDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
		}

		private void txtOthDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
		}

		private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtGrossAgri.Text) < 0, 0, Conversion.Val(txtGrossAgri.Text)));
			
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtGrossAgri.Text));
		}
	}
}
