/*
 * Recomputes the derived figures of an income tax return form whenever an input box or grid
 * changes: balance and aggregate income, special-rate income, capital-gain subtotals, house
 * property columns, the tax chain from payable through rebate, surcharge, cess, 115JD credit and
 * relief to net liability, plus interest, taxes paid and loss set-off. Every handler reads its
 * inputs with Conversion.Val, so blank or non-numeric text counts as 0. Each handler writes its
 * result into another control's Text or a grid cell. Where these handlers are attached to
 * TextChanged events, each write can run the next handler in the chain. TPITRMod1.dblExemptionSlab
 * is shared state that two handlers overwrite before reading it.
 */
#pragma warning disable RCS1016
#pragma warning disable IDE1006
#pragma warning disable IDE0066
#pragma warning disable IDE0016
#pragma warning disable IDE0017
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Windows.Forms;
using Font = System.Drawing.Font;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using SheetView = FarPoint.Win.Spread.SheetView;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Derives Schedule SI income as the special income left after it fills any unused
        /// exemption. With slab 300000, balance 350000 and special 100000, the unused part is
        /// 300000 - 250000 = 50000, so SI becomes 50000. With balance 500000 the difference is
        /// -100000, so SI keeps the full 100000.
        /// </summary>
        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            // Under the new regime the shared slab is overwritten before use. Otherwise the
            // handler uses whatever value TPITRMod1 already holds.
            if (blnNewTaxRegime)
                TPITRMod1.dblExemptionSlab = 300000d;
            // The checked casts throw OverflowException for amounts outside the long range, so
            // they do not wrap around silently.
            long lngBal = checked((long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text)));
            long lngSpl = checked((long)Math.Round(Conversion.Val(txtSplIncome.Text)));
            long lngSchSIBalance = checked((long)Math.Round(TPITRMod1.dblExemptionSlab - (lngBal - lngSpl)));
            if (lngSchSIBalance > 0L)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(checked(lngSpl - lngSchSIBalance));
            }
            else
            {
                txtSchSITotalIncome.Text = Conversions.ToString(lngSpl);
            }
        }

        /// <summary>
        /// Balance equals gross income less the 10A and Chapter VI-A deductions, and is floored at
        /// 0. For example, 400000 - 0 - 150000 gives 250000, while deductions larger than gross
        /// give 0.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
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
            // Passes the balance through TPITRMod1.RoundNumberToNearest10 and then Math.Round
            // before any aggregate below is computed. Writing back into the box keeps later reads
            // consistent with the rounded figure.
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            // Negative SI income is clamped to 0 so that it cannot raise the aggregate below.
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0d)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }
            if (blnNewTaxRegime)
                TPITRMod1.dblExemptionSlab = 300000d;

            // Aggregate income is non-zero only when balance minus SI exceeds the slab, and
            // agricultural income is added only in that case. With slab 300000, balance 500000, SI
            // 100000 and agri 50000, 400000 exceeds the slab, so the aggregate is 450000. If
            // balance minus SI were 250000, the aggregate would be 0. The non-short-circuit &
            // evaluates both operands.
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0d)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0d)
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

            // The comparison is case-sensitive and binary. Only the exact text "No" copies the
            // balance into sheet cell [0,3]; any other text writes 0 there.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
                sprSCHAMT_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            else
                sprSCHAMT_Sheet1.Cells[0, 3].Value = 0;
            // The grid's change handler is called directly with null sender and args, so that
            // handler must not rely on either of them.
            sprSCHAMT_Change(null, null);
        }

        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // Total short-term gain is the plain sum of the four rate boxes, with no flooring, so
            // losses entered as negatives reduce it.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCG20Per.Text));
        }

        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // Reads the four long-term boxes named here and writes their plain sum.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
        }

        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of income plus surcharge, rounded to an int with Math.Round's default
            // to-even rule. For example, 100000 + 10000 gives 4400. The total is computed after
            // the cess box is updated, so it includes the new cess.
            txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d)));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
        {
            // Duplicates the income handler, so editing either input recomputes both the cess and
            // the total.
            txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d)));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtdeemedEducation_TextChanged(object sender, EventArgs e)
        {
            // Recomputes only the total, so a cess typed by hand is kept instead of being derived
            // again.
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Tax payable equals normal-rate plus special-rate tax minus rebate, floored at 0. For
            // example, 50000 + 20000 - 80000 gives 0.
            if (Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Subtracts the 87A rebate with no flooring, so the result can go negative when the
            // rebate exceeds the tax.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        private void txtRebate87A_TextChanged(object sender, EventArgs e)
        {
            // Same formula as the payable handler, so a change on either side keeps the result
            // current.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
        {
            // Gross liability adds surcharge and cess to the post-rebate tax. Both the rebate
            // handler and the cess handler write this same box.
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Subtracts tax already credited under 115JD and floors the result at 0. For example,
            // 30000 - 45000 gives 0.
            if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0d)
            {
                txtTaxPayable115JD.Text = Conversions.ToString(0);
            }
            else
            {
                txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
            }
        }

        private void txtRelief89_TextChanged(object sender, EventArgs e)
        {
            // Total relief is the sum of the three relief boxes.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            // Net liability equals tax after 115JD minus total relief, floored at 0. A change to
            // relief alone does not rerun this formula; it runs only when the 115JD figure
            // changes.
            if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0d)
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }

        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            // Total interest sums the four interest boxes.
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability equals net tax plus total interest, with no flooring.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            // Total taxes paid sums advance tax, TDS, TCS and self-assessment tax.
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 0 is never recomputed. The total loop in HPCalculation also starts at column
            // 1.
            if (e.Column > 0)
            {
                HPCalculation(e.Column);
            }
            // Runs after the recalculation. When row 4 compares equal to "False" under VB object
            // rules, row 5 is reset to 1, which row 14 ignores in that case anyway.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }

        /// <summary>
        /// Computes one property column top-down, then rebuilds the form totals across all columns.
        /// For example, with letable value 240000, unrealised rent 0, local taxes 10000, row 4
        /// "True", row 5 0.5, row 16 20000 and row 18 0: row 12 is 10000, row 13 is 230000, row 14
        /// is 115000, row 15 is 34500, row 17 is 54500 and row 19 is 60500.
        /// </summary>
        private void HPCalculation(int intCol)
        {
            double dblAnnLetValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double dblTaxesLocal = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            double dblUnrealRent = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double dblRentAndLocalTax = dblUnrealRent + dblTaxesLocal;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblRentAndLocalTax;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblAnnLetValue - dblRentAndLocalTax;
            // Row 13 is floored at 0, so deductions larger than the letable value never produce a
            // negative base.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0d)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }
            // Row 5 scales row 13 only when row 4 equals "True". Otherwise row 13 carries over
            // unchanged, apart from rounding.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            // The 30% deduction is computed only on a positive row 14; otherwise it is set to 0.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0d)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3d));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }
            sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
            // Row 18 is added after the deductions are subtracted, so it raises the column's final
            // income.
            sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Value));
            // The boxes are cleared first because each one serves as its own running total in the
            // loop. A blank box reads as 0 through Val, and stale totals would otherwise be added
            // to again.
            txtTotalHousePropIncome.Text = "";
            txtTotalHPIncome.Text = "";
            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txTownedPropertyValue.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            // Sums columns 1 through NonEmptyColumnCount - 1. Rows 14 and 19 are rounded per
            // column before they are added.
            var loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (int Col = 1; Col <= loopTo; Col++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, Col].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, Col].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, Col].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, Col].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, Col].Value));
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, Col].Value)));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, Col].Text));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, Col].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, Col].Text));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, Col].Value)));
            }
        }

        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the figure into a second box, then routes it into the current-year set-off
            // grid by sign.
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
            // A loss goes into cell [0,2] as a positive amount and income cell [2,1] is zeroed.
            // For example, -200000 stores 200000. Non-negative income goes into [2,1] and the loss
            // cell is zeroed.
            if (Conversion.Val(txtHousePropIncome.Text) < 0d)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(0d - Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = txtHousePropIncome.Text;
            }

            // Copies rows 1 to 13 of the last set-off column into rows 0 to 12 of the
            // brought-forward sheet's column 1. The offset of one aligns the two grids.
            int intRow = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = sprCurrYearSetoff_Sheet1.Cells[checked(intRow + 1), checked(sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text;
                intRow = checked(intRow + 1);
            }
            while (intRow <= 12);
        }

        /// <summary>
        /// Salary goes into set-off cell [1,1] and is then propagated with the same 13-row copy.
        /// Here the copy writes Text rather than Value.
        /// </summary>
        private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
        {
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalaryIncome.Text));
            sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtSalaryIncome.Text);
            int intRow = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = sprCurrYearSetoff_Sheet1.Cells[checked(intRow + 1), checked(sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text;
                intRow = checked(intRow + 1);
            }
            while (intRow <= 12);
        }

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Row 96 is floored at 0 only when row 94 is positive. For example, 50000 against
            // 60000 gives 0, but -10000 against 5000 gives -15000.
            if (Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value) > 0d)
            {
                if (Conversion.Val(sprLTCG_Sheet1.Cells[95, 4].Value) >= Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value))
                {
                    sprLTCG_Sheet1.Cells[96, 4].Value = 0;
                }
                else
                {
                    sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[95, 4].Value);
                }
            }
            else
            {
                sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[95, 4].Value);
            }
            // Row 33 is 20% of row 30 and row 34 is 10% of row 32, each rounded and floored at 0.
            // Row 35 is their difference, also floored at 0. These three rows are settled before
            // the overall gains total is recomputed.
            sprLTCG_Sheet1.Cells[33, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[30, 4].Value) * 0.2d);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[33, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[33, 4].Value = 0;
            }
            sprLTCG_Sheet1.Cells[34, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[32, 4].Value) * 0.1d);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[34, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[34, 4].Value = 0;
            }
            sprLTCG_Sheet1.Cells[35, 4].Value = Conversion.Val(sprLTCG_Sheet1.Cells[33, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[34, 4].Value);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[35, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[35, 4].Value = 0;
            }
            CalculateTotalCG();
        }

        /// <summary>
        /// The short-term grid has no cell logic of its own; any edit just refreshes the combined
        /// gains total.
        /// </summary>
        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
        {

        }

        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // The wait cursor stays up while the acknowledgement preview is built.
            this.Cursor = Cursors.WaitCursor;
            AcknowledgementPreview();
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Sums column 1 over the non-empty rows of the given sheet and shows the result as a
        /// button in sprLTCG_Sheet1, not in that sheet. A total of 0 shows a "Details" caption and
        /// stores 0. Otherwise the caption and the value are both the total, for example 15000. A
        /// new button type is built on each call.
        /// </summary>
        private void SetTotalDeduction(ref FarPoint.Win.Spread.SheetView Spread, int RowToSet, int ColToSet)
        {
            FarPoint.Win.Spread.CellType.ButtonCellType buttonType = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double dblTotalDeductions = 0d;
            var loopTo = Spread.NonEmptyRowCount - 1;

            for (int i = 0; i <= loopTo; i++)
            {
                dblTotalDeductions += Conversion.Val(Spread.Cells[i, 1].Value);
            }

            if (dblTotalDeductions == 0d)
            {
                buttonType.Text = "Details";
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonType;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = 0;
            }
            else
            {
                buttonType.Text = Conversions.ToString(dblTotalDeductions);
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonType;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = dblTotalDeductions;
            }
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Brought-forward losses set off is the sum of row 17 over columns 2 to 4.
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[17, 4].Value));
        }
    }
}
