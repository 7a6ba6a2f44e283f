/*
 * Recomputes the income-tax return's derived figures on a WinForms form: each TextChanged handler
 * reads numbers from other boxes with Conversion.Val, so blank or non-numeric text counts as 0,
 * and writes totals, differences or floored values back as text. Writing a box's Text raises that
 * box's TextChanged when the string changes, so results can cascade from tax payable through gross
 * and net liability to aggregate liability. Shared module state in TPITRMod1 and the form flag
 * blnNewTaxRegime feed the income threshold. Some results are also copied into cells of the
 * sprSchAMTC and sprCurrYearSetoff sheets.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void txtBalanceTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            // A negative SchSI total is reset to 0 before it is subtracted below.
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0d)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }

            // When blnNewTaxRegime is false, dblExemptionSlab keeps whatever value TPITRMod1
            // already holds.
            if (blnNewTaxRegime)
                TPITRMod1.dblExemptionSlab = 400000;

            // Rewrites this handler's own box; the event fires again only if the rounded string
            // differs, and the second pass leaves the text unchanged.
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));

            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }

            // The non-short-circuit & evaluates both tests. Example: balance 900000, SchSI 100000,
            // slab 400000; agri 0 gives 800000, agri 50000 gives 850000 on the next branch. A
            // difference at or below the slab, or a negative agri value, yields 0.
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
            }
            else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }

            txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            // Binary, case-sensitive compare: only the exact text "No" copies the balance into the
            // AMT total; any other text, empty included, gives 0.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                txtAMTTotInc.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            }
            else
            {
                txtAMTTotInc.Text = Conversions.ToString(0);
            }
        }

        private void txtNormalRateTax_TextChanged(object sender, System.EventArgs e)
        {
            // Example: normal 120000 plus special 30000 minus rebate 10000 gives 140000.
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            // Must precede the next line, which reads the value just written.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtRebate87A_TextChanged(object sender, System.EventArgs e)
        {
            // Only the after-87A figure is refreshed here; gross liability changes only through
            // that box's own TextChanged.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        private void txtRelief89_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtGrossTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            // Takes the larger of gross liability and deemed tax; on a tie the deemed value is
            // used.
            if (Conversion.Val(txtGrossTaxLiability.Text) > Conversion.Val(txtdeemedTax.Text))
            {
                txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
            }
            else
            {
                txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
            }

            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
            // Net liability is floored at 0: gross 50000 with relief 60000 gives 0, not -10000.
            if (Conversion.Val(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text)) > 0d)
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }

            // Column 5 of the first two sheet rows mirrors deemed tax and gross liability after
            // each recompute.
            sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
            sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
        }

        private void txtTaxInc17_TextChanged(object sender, System.EventArgs e)
        {
            // Writing the same computed string back does not raise the event again, so this
            // self-update stops after one pass.
            txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
        }

        private void txtTotalRelief_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text)) > 0d)
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
        }

        private void txtInt234A_TextChanged(object sender, System.EventArgs e)
        {
            // Any of the five interest boxes can drive this full resum.
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            // Same formula as the interest handler, so whichever input changes, the aggregate
            // reflects both.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            // Total taxes paid is the sum of advance tax, TDS, TCS and self-assessment boxes.
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtExpensesSec57_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, System.EventArgs e)
        {
            // A positive amount is carried as other income and the set-off cell is cleared; zero
            // or a loss falls to the else branch.
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = "";
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                // The loss is stored with its sign flipped: -2500 becomes "2500" in row 0, column
                // 3.
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
            }

            // IIf returns Object and evaluates both branches, hence AddObject; a negative
            // other-source amount contributes 0 to the OSTotSI sum.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d, 
                0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, System.EventArgs e)
        {
            // Balance is race-horse receipts minus the section 57 box plus the two deduction
            // boxes, with no floor applied here.
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, System.EventArgs e)
        {
            // Both lines floor the race-horse balance at 0, so a loss neither appears as income
            // nor reduces other-source income.
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
        }

        private void txtCashDonationA_TextChanged(object sender, System.EventArgs e)
        {
            // Each donation total is a plain sum of its four boxes; negatives are not clamped.
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtGrossAgri_TextChanged(object sender, System.EventArgs e)
        {
            // Agricultural income is floored at 0, while the exempt-income total below adds the
            // raw gross value, so a negative entry lowers that total.
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtGrossAgri.Text) < 0d, 0, Conversion.Val(txtGrossAgri.Text)));
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtGrossAgri.Text));
        }
    }
}
