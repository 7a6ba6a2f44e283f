/*
 * Recomputes derived figures on an income-tax return form whenever an input box or donation sheet
 * changes. Each handler reads the related text boxes through Conversion.Val, combines them with
 * sums, differences, a floor at zero, a larger-of choice or a 4% levy, and writes the result back
 * as text. Writing a Text property raises that box's TextChanged, so a result can flow on to any
 * handler attached to it: income heads lead to balance income, tax and surcharge lead to cess and
 * gross liability, and these lead to the amount payable. Val reads only the leading number, so
 * blank text counts as 0 and "1,200" counts as 1. The only shared state is the controls
 * themselves.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6_26 : Form
{
    private void txtTotalOtherSourceIncome_TextChanged(object sender, EventArgs e)
    {
        // Adds the four income boxes into txtTotal, and the txtHPIncome, txtBusinessIncome and
        // txtTotalCGTI handlers below repeat the same sum, so the total is the same whichever of
        // them changed; an empty box adds 0.
        txtTotal.Text = Conversions.ToString(Conversion.Val(this.txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
    }

    private void txtHPIncome_TextChanged(object sender, EventArgs e)
    {
        txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
    }

    private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
    {
        txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
    }

    private void txtTotalCGTI_TextChanged(object sender, EventArgs e)
    {
        txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
    }

    private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
    {
        // Shares this sum with the txtDeductVIAII handler, so a change to either part refreshes
        // txtDeductionChapVIA.
        txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
    }

    private void txtDeductVIAII_TextChanged(object sender, EventArgs e)
    {
        txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
    }

    private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
    {
        // Balance income is gross income minus both deductions, floored at zero: 500,000 - 0 -
        // 150,000 gives 350,000, while deductions of 600,000 give 0 instead of -100,000. The two
        // handlers that follow repeat the same rule so that any of the three inputs refreshes it.
        if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(0);
        }
        else
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
        }
    }

    private void txtDeduction10A_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(0);
        }
        else
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
        }
    }

    private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(0);
        }
        else
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
        }
    }

    private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
    {
        // Writes the balance back into the same box after passing it through
        // TPITRMod1.RoundNumberToNearest10. Because this handler changes its own box's Text, the
        // write can raise this event again, and the comparison below runs on the value already
        // passed through the helper.
        txtBalanceTotalIncome.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text)));
        // Income at the normal rate is the balance left after special-rate income, and it is never
        // negative. With a balance of 400,000 and special-rate income of 100,000 it is 300,000.
        // With special-rate income of 450,000 it is 0.
        if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0d)
        {
            txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
        }
        else
        {
            txtIncChargeableNormalRate.Text = Conversions.ToString(0);
        }
    }

    private void txtSchSITotalIncome_TextChanged(object sender, EventArgs e)
    {
        // Repeats the rule above so that a change to the special-rate income also refreshes the
        // normal-rate figure.
        if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0d)
        {
            txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
        }
        else
        {
            txtIncChargeableNormalRate.Text = Conversions.ToString(0);
        }
    }

    private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
    {
        // The levy is 4% of amount plus surcharge, rounded by Math.Round, which with no mode
        // rounds halves to the even neighbour. For 10,000 plus 1,000 it is 440 and the total
        // becomes 11,440. The levy box is written first because the next line reads it.
        txtdeemedEducation.Text = Conversions.ToString(Math.Round((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d));
        txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
    }

    private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
    {
        // Tax on total income is the normal-rate tax plus the special-rate tax. The txtSplRateTax
        // handler repeats the same sum.
        txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
    }

    private void txtSplRateTax_TextChanged(object sender, EventArgs e)
    {
        txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
    }

    private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
    {
        // Computes the 4% cess on tax plus total surcharge before the gross figure, since the next
        // line reads the cess just written; writing txtEduCess can also raise its own handler,
        // which repeats the gross sum with the same inputs.
        txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04d));
        txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
    }

    private void txtdeemedTax_TextChanged(object sender, EventArgs e)
    {
        // Gross tax payable is the larger of deemed tax and gross liability, for example deemed
        // 5,000 against liability 4,200 gives 5,000. IIf evaluates both arguments and returns
        // object, and on a tie it takes the liability branch, which holds the same value.
        txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
        // Only when Sec115BBA_115BABapp() returns false is the deemed tax also copied into
        // txtTaxUs115JBCurrAssYr; otherwise that box is left as it was.
        if (!Sec115BBA_115BABapp())
        {
            txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
        }
    }

    private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
    {
        txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
        if (!Sec115BBA_115BABapp())
        {
            // Gated by the same check as in the deemed-tax handler, this copies gross liability
            // into txtTaxOthProvCurrAssYr.
            txtTaxOthProvCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
        }
    }

    private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Each change rebuilds all four totals from zero rather than adjusting them, so an edited
        // or cleared row cannot be counted twice.
        txtAmtDonationA.Text = Conversions.ToString(0);
        txtELgAmtDonationA.Text = Conversions.ToString(0);
        txtCashDonationA.Text = Conversions.ToString(0);
        txtOthDonationA.Text = Conversions.ToString(0);
        // The checked cast to short throws OverflowException past 32,767 rows. An empty sheet
        // gives an end index of -1, so the loop does not run and the totals stay 0.
        var endIndex = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
        for (short row = 0; row <= endIndex; row = checked((short)(row + 1)))
        {
            spr80GA_Sheet1.Cells[row, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 7].Value)));
            // Running totals add the raw cell object to the box's current value through
            // Operators.AddObject. An empty cell adds 0, and each pass rewrites the box, raising
            // its TextChanged once per row.
            txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 6].Value)));
            txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 7].Value)));
            txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 8].Value)));
            // Unlike column 8, the eligible amount in column 9 is not computed here; it is summed
            // exactly as the sheet holds it.
            txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[row, 9].Value)));
        }
    }

    private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtAmtDonationB.Text = Conversions.ToString(0);
        txtELgAmtDonationB.Text = Conversions.ToString(0);
        txtCashDonationB.Text = Conversions.ToString(0);
        txtOthDonationB.Text = Conversions.ToString(0);
        // Follows the same reset-and-sum steps as the first donation sheet with the same columns,
        // but uses an int index, so only the loop increment is checked.
        var endIndex = spr80GB_Sheet1.NonEmptyRowCount - 1;
        for (var row = 0; row <= endIndex; row = checked(row + 1))
        {
            spr80GB_Sheet1.Cells[row, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 7].Value)));
            txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 6].Value)));
            txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 7].Value)));
            txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 8].Value)));
            txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[row, 9].Value)));
        }
    }

    private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtAmtDonationD.Text = Conversions.ToString(0);
        txtELgAmtDonationD.Text = Conversions.ToString(0);
        txtCashDonationd.Text = Conversions.ToString(0);
        txtOthDonationD.Text = Conversions.ToString(0);
        var endIndex = spr80GD_Sheet1.NonEmptyRowCount - 1;
        for (var row = 0; row <= endIndex; row = checked(row + 1))
        {
            // In this sheet every column sits one place further right: cash is column 7, other is
            // column 8, their sum goes to column 9 and the eligible amount is read from column 10.
            spr80GD_Sheet1.Cells[row, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 8].Value)));
            txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 7].Value)));
            txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 8].Value)));
            txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 9].Value)));
            txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[row, 10].Value)));
        }
    }

    private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtAmtDonationC.Text = Conversions.ToString(0);
        txtELgAmtDonationC.Text = Conversions.ToString(0);
        txtCashDonationC.Text = Conversions.ToString(0);
        txtOthDonationC.Text = Conversions.ToString(0);
        var endIndex = spr80GC_Sheet1.NonEmptyRowCount - 1;
        for (var row = 0; row <= endIndex; row = checked(row + 1))
        {
            // Uses the same layout as the first sheet: columns 6 and 7 are summed into column 8,
            // and column 9 holds the eligible amount.
            spr80GC_Sheet1.Cells[row, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 7].Value)));
            txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 6].Value)));
            txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 7].Value)));
            txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 8].Value)));
            txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[row, 9].Value)));
        }
    }

    private void txtCashDonationA_TextChanged(object sender, EventArgs e)
    {
        // Sums the four category boxes. Only the category-A handlers are defined in this file, and
        // each grand total reads all four categories, so it is correct whichever one last changed.
        txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
    }

    private void txtOthDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
    }

    private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
    }

    private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
    }

    private void txtInterestExmptIncome_TextChanged(object sender, EventArgs e)
    {
        // Clamps a negative net agricultural income to 0 before it is copied and summed. A loss of
        // -2,000 therefore adds nothing to the exempt total, and the clamp also writes "0" back
        // into the box the user typed in.
        if (Conversion.Val(txtNetAgriIncome.Text) < 0d)
        {
            txtNetAgriIncome.Text = Conversions.ToString(0);
        }
        txtAgriIncome.Text = txtNetAgriIncome.Text;
        // Sums the five exempt-income boxes into the schedule total, reading the agricultural
        // figure after the clamp above.
        txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text));
    }

    private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        // Adds a row only when the user moves forward past a cell, so the sheet grows as entries
        // are made. Moving backward changes nothing.
        if (e.AdvanceNext)
        {
            sprBusinessActivity_Sheet1.RowCount = checked(sprBusinessActivity_Sheet1.RowCount + 1);
        }
    }

    private void sprBusinessActivity_SubEditorClosed(object sender, FarPoint.Win.Spread.SubEditorClosedEventArgs e)
    {
        // The cast throws InvalidCastException if the closed sub-editor is not an FpSpread.
        var objSpread = (FarPoint.Win.Spread.FpSpread)RuntimeHelpers.GetObjectValue(e.SubEditor);

        if (objSpread.ActiveSheet.SelectionCount > 0)
        {
            var column = e.Column;
            // Copies only when column 0 was edited and the picker holds data. Picker column 3 of
            // the active row goes to column 0 and picker column 2 goes to column 1, so the two
            // columns cross over.
            if (column == 0 && objSpread.ActiveSheet.NonEmptyRowCount != 0)
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = objSpread.ActiveSheet.Cells[objSpread.ActiveSheet.ActiveRowIndex, 3].Text;
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = objSpread.ActiveSheet.Cells[objSpread.ActiveSheet.ActiveRowIndex, 2].Text;
            }
        }
    }

    private void txtRelief90_TextChanged(object sender, EventArgs e)
    {
        // Total relief is the sum of the two relief boxes and feeds the net-liability calculation
        // below.
        txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
    }

    private void txtInt234A_TextChanged(object sender, EventArgs e)
    {
        // Total interest is the sum of all five interest boxes.
        txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
    }

    private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
    {
        // Net liability is tax payable minus relief, floored at zero: 3,000 tax with 4,000 relief
        // gives 0 rather than -1,000.
        if (Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) < 0d)
        {
            txtNetTaxLiability.Text = Conversions.ToString(0);
        }
        else
        {
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
        }
    }

    private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
    {
        // Aggregate liability is net liability plus total interest. The txtTotalInterest handler
        // repeats the sum so that either input refreshes it.
        txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
    }

    private void txtTotalInterest_TextChanged(object sender, EventArgs e)
    {
        txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
    }

    private void txtTotalTCS_TextChanged(object sender, EventArgs e)
    {
        // Passing the value through Val writes it back as a plain number, so blank text becomes
        // "0" in txtTCSPaid.
        txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
    }

    private void txtSurcharge_TextChanged(object sender, EventArgs e)
    {
        // Total surcharge is txtSur25 plus txtSurcharge. Cess and gross liability are then rebuilt
        // in the same order as in the tax-payable handler, because the cess depends on the
        // surcharge just written.
        txtTotalSur.Text = Conversions.ToString(Conversion.Val(txtSur25.Text) + Conversion.Val(txtSurcharge.Text));
        txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04d));
        txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
    }

    private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
    {
        // Total taxes paid is the sum of advance tax, TDS, TCS and self-assessment tax. Each of
        // the four handlers repeats the sum so that any one of them refreshes the total.
        txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
    }

    private void txtTDSPaid_TextChanged(object sender, EventArgs e)
    {
        txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
    }

    private void txtTCSPaid_TextChanged(object sender, EventArgs e)
    {
        txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
    }

    private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
    {
        txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
    }

    private void txtEduCess_TextChanged(object sender, EventArgs e)
    {
        // Recomputes gross liability from tax, surcharge and cess, so a cess typed in by hand
        // still feeds the gross figure.
        txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
    }
}
