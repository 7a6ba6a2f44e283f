/*
 * Recalculates the derived figures of an income tax return form whenever one of its input boxes
 * changes. Each TextChanged handler reads numbers from text boxes with Conversion.Val, combines
 * them and writes the result into another box. When that write raises the target box's own
 * handler, the calculation carries on to the next stage. For example, normal-rate tax flows into
 * tax payable, then gross liability, then net liability and finally aggregate liability. The
 * figures are shared through the controls' text, the exemption slab held in TPITRMod1 and cells of
 * two spread sheets.
 */
using System;
using System.Windows.Forms;
using System.Data.Odbc;
using System.Drawing.Printing;
using FarPoint.Win;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	[DesignerGenerated()]
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{

    internal virtual System.Windows.Forms.MaskedTextBox mskRetDate { get; set; }

    internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia { get; set; }

    private void txtBalanceTotalIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			// A negative exempt-income total is clamped to 0 before it is subtracted below, so it
			// can never raise the aggregate income.
			if (Conversion.Val(txtSchSITotalIncome.Text) < 0.0)
			{
				txtSchSITotalIncome.Text = Conversions.ToString(0);
			}
			
			// Only the new regime sets the slab to 300000. Otherwise the slab keeps whatever value
			// TPITRMod1 already holds.
			if(blnNewTaxRegime == true)
			{
				TPITRMod1.dblExemptionSlab = 300000;
			}

			// Writes the box's own value back rounded to the nearest 10. If this write raises the
			// handler again, the value is already rounded, so the same text results.
			txtBalanceTotalIncome.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text)), 0));
			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0.0)
			{
				txtAggregateIncome.Text = Conversions.ToString(0);
			}
			
			//Exemption limit should not include agriculture
			if(Conversion.Val(txtBalanceTotalIncome.Text) -  Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab && Conversion.Val(txtAgriIncome.Text) == 0.0)
            {
				// The remainder must be strictly above the slab. For example, balance 450000,
				// exempt 20000 and agri 0 give 430000, which is more than 300000, so the aggregate
				// is 430000.
				txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) -  Conversion.Val(txtSchSITotalIncome.Text));
				
            } else if (Conversion.Val(txtBalanceTotalIncome.Text) -  Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab && Conversion.Val(txtAgriIncome.Text) > 0.0)
            {
          		// Agricultural income is added only after the slab test passes. Balance 450000,
          		// exempt 20000 and agri 50000 give 480000, while balance 310000 with the same
          		// figures gives 290000, which is not above the slab, so the aggregate is 0.
          		txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            } else
            {
				txtAggregateIncome.Text = Conversions.ToString(0);
            }
			
			txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
			// The total income is kept only when the regime combo reads exactly "No". Any other
			// text, including empty, sets this box to 0.
			if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
			{
				txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
			}
			else {
				txtAMTTotInc.Text = Conversions.ToString(0);
			}

		}
		private void txtNormalRateTax_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The general rebate is subtracted here, and section 87A is subtracted at the next
			// stage. For example, 80000 + 10000 - 5000 gives 85000.
			txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
		}

		private void txtTaxPayableOnTotalIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The after-rebate figure is written first because the gross liability line below
			// reads it back from that box.
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}
		
		private void txtRebate87A_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Only the after-rebate figure is refreshed here. Gross tax liability is not
			// recomputed in this handler.
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
		}

		private void txtRelief89_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
		}

		private void txtGrossTaxLiability_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Gross tax payable is the larger of gross liability and deemed tax, and a tie takes
			// deemed tax. For example, 120000 against 90000 gives 120000.
			if (Conversion.Val(txtGrossTaxLiability.Text) > Conversion.Val(txtdeemedTax.Text))
			{
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
			}
			else
			{
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
			}

			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));

			// Net liability never goes below zero. A liability of 50000 with relief of 60000 gives
			// 0.
			if (Conversion.Val((Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text))) > 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);

			}

			// Deemed tax and gross liability are mirrored into column 5 of rows 0 and 1 of the AMT
			// credit sheet.
			sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
			sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
		}
		
		private void txtTaxInc17_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The result depends only on other boxes, so a repeated call from this write produces
			// the same text.
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
		}

		private void txtTotalRelief_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Uses the same floor-at-zero rule as the gross liability handler, so net liability
			// stays right whichever input changes last.
			if (Conversion.Val((Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text))) > 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
		}

		private void txtInt234A_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
		}

		private void txtITRUAck_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Copies the acknowledgement number and its date into the receipt fields.
			txtReceiptNo.Text = txtITRUAck.Text;
			mskRetDate.Text = mskITRUDate.Text;
		}


		private void txtNetTaxLiability_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The same sum is computed from both of its inputs, so the aggregate stays current
			// whichever one changes.
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}


		private void txtTotalInterest_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}
		
		private void txtAdvTaxPaid_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}
		
		private void txtExpensesSec57_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text));
		}
		
		private void txtIncomeFrmOthSrc_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Positive income goes to other income and clears the set-off cell. A loss sets other
			// income to 0 and shows the loss as a positive amount in row 0, column 3, so -15000
			// becomes "15000".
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

			// IIf floors negative other-source income at 0, and the special-rate total is then
			// added through AddObject because IIf returns an object.
			txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
			txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));

		}

		private void txtReceiptRaceHorse_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
		}

		private void txtOtherIncomeOthSource_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The race-horse balance is floored at 0 both for its own box and for its share of
			// total other-source income.
			txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));

			txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));

		}

		private void txtCashDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Sums the four cash donation categories for section 80G.
			txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
		}
		
		private void txtOthDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
		}
		
		private void txtGrossAgri_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Agricultural income shown elsewhere is floored at 0.
			txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtGrossAgri.Text) < 0, 0, Conversion.Val(txtGrossAgri.Text)));

			// The exempt-income total uses the raw gross agricultural figure, so a negative value
			// here reduces the total.
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtGrossAgri.Text));
		}
	}
}
