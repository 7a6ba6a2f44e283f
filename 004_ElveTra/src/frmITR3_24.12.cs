/*
 * Keeps a Windows Forms income-tax return form's derived text boxes and FarPoint Spread cells in
 * step with what the user types. Each TextChanged handler reads its input boxes with
 * Conversion.Val, which takes the leading number of the text and gives 0 for empty or non-numeric
 * text. It writes the result into another box, and setting that box's Text raises its own
 * TextChanged, so edits cascade along chains such as tax payable, after rebate, cess and gross
 * liability. House property grid edits go through HPCalculation, which fills derived rows in one
 * column and then re-sums every column into total boxes. Salary and house property figures feed
 * the current-year set-off sheet, whose last column is mirrored into the brought-forward losses
 * sheet. That sheet's change handler then copies figures into the income-chargeable sheet, while
 * blnNewTaxRegime and TPITRMod1.dblExemptionSlab are state shared by the income handlers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
        }
        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            // Under the new regime the slab is forced to 300000 before use; otherwise whatever
            // TPITRMod1.dblExemptionSlab already holds is used.
            if ((blnNewTaxRegime))
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }
            long lngTempVal = (long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text));
            long lngSplIncome = (long)Math.Round(Conversion.Val(txtSplIncome.Text));
            // lngDiff is how far income without special-rate income falls short of the slab.
            // Balance 350000, special 200000, slab 300000 gives 300000 - 150000 = 150000, so the
            // Schedule SI total becomes 200000 - 150000 = 50000. With balance 500000 the diff is 0
            // and the special income stays whole.
            long lngDiff = (long)Math.Round((double)(TPITRMod1.dblExemptionSlab - (lngTempVal - lngSplIncome)));
            if (lngDiff > 0)
            {
                // The result can go negative (balance 100000, special 50000, slab 300000 gives
                // -200000); it is not clamped here but is reset to 0 by
                // txtDeductionChapVIA_TextChanged when that handler runs.
                txtSchSITotalIncome.Text = Conversions.ToString(lngSplIncome - lngDiff);
            }
            else
            {
                txtSchSITotalIncome.Text = Conversions.ToString(lngSplIncome);
            }
        }
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Balance is gross income less the 10A and Chapter VI-A deductions, floored at 0.
            if ((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0))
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
            // Reads the balance as it stands, which txtGrossTotalIncome_TextChanged fills, rounds
            // it through TPITRMod1.RoundNumberToNearest10 and Math.Round, and writes it back
            // before the aggregate is worked out.
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }
            if ((blnNewTaxRegime))
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }
            // Aggregate income is balance minus special income plus agricultural income. Balance
            // 800000, special 100000, agri 50000, slab 300000 gives 700000 above the slab, so the
            // third branch yields 750000. If balance minus special is at or below the slab, the
            // aggregate is 0 even with agricultural income. A negative agri value matches neither
            // middle branch and also ends at 0.
            if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0))
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            else if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0))
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
            }
            else if ((Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) > 0))
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            // Exact, case-sensitive match on "No" copies the balance into the schedule grid; any
            // other combo text writes 0.
            if ((Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0))
            {
                sprSCHAMT_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            }
            else
            {
                sprSCHAMT_Sheet1.Cells[0, 3].Value = 0;
            }
            // Called directly with null sender and args so the schedule grid recalculates even
            // though no grid edit occurred.
            sprSCHAMT_Change(null, null);
        }
        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // Short-term total sums the three rate buckets, each read as 0 when empty.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text));
        }
        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            // Long-term total is the sum of the 10% and 20% boxes.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG20Per.Text));
        }
        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of deemed tax plus surcharge, cast to int after Math.Round: 10000 + 1000
            // gives 440, and the tax becomes 11440. Writing the cess box also fires
            // txtdeemedEducation_TextChanged, which recomputes the same tax.
            txtdeemedEducation.Text = Conversions.ToString((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }
        private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtdeemedEducation.Text = Conversions.ToString((int)Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }
        private void txtdeemedEducation_TextChanged(object sender, EventArgs e)
        {
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }
        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Tax on total income is normal plus special-rate tax less rebate, floored at 0.
            if ((Conversion.Val(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text)) > 0))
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
            // Tax after the 87A rebate has no floor, so a rebate larger than the tax gives a
            // negative figure that then flows into cess.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }
        private void txtRebate87A_TextChanged(object sender, EventArgs e)
        {
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }
        private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of tax after rebate plus surcharge. Math.Round's default rounds halves to
            // even, so 12.5 becomes 12. Tax 50000 with no surcharge gives cess 2000 and gross
            // liability 52000.
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text)) * 0.04d));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }
        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            // Recomputed here as well so a cess typed by hand still updates the gross liability.
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }
        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // 115JD credit is subtracted from gross tax payable, floored at 0.
            if ((Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0))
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
            // Relief under sections 89, 90 and 91 is summed.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }
        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            // Net liability is tax after the 115JD credit less total relief, floored at 0.
            if ((Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0))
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
            // Interest under 234A, 234B, 234C and 234F is summed.
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }
        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability adds interest to net liability; only a change in net liability
            // refreshes it here.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }
        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            // Taxes paid combines advance tax, TDS, TCS and self-assessment tax.
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }
        private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
        {
            // Column 0 is never recalculated; only edited property columns from 1 upward are.
            if ((e.Column > 0))
            {
                HPCalculation(Conversions.ToShort(e.Column));
            }
            // Row 4 holding the string "False" resets the row 5 multiplier to 1. This runs after
            // HPCalculation, so the reset value is used only on the next recalculation of that
            // column.
            if ((Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false)))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }
        /// <summary>
        /// Works out one property column, then rebuilds every total box. Row 12 = row 10 + row 11,
        /// row 13 = row 9 - row 12 floored at 0, row 14 = row 13 times the row 5 share when row 4
        /// is "True" (otherwise row 13), row 15 = 30% of row 14, row 17 = row 15 + row 16, row 19 =
        /// row 14 - row 17 + row 18. Example: 300000, 0, 20000 give 280000; share 0.5 gives 140000;
        /// 30% is 42000; interest 50000 gives 92000; the result is 48000.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double dblAnnValuePrev = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double dblRentUnrealised = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double dblTax = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            double dblTemp = dblRentUnrealised + dblTax;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTemp;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblAnnValuePrev - dblTemp;
            if ((Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0))
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }
            if ((Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false)))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            // The 30% deduction applies only when row 14 is positive; a zero or negative value
            // gets 0.
            if ((Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0))
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }
            sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
            sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Value));
            // Totals are blanked so that Val reads them as 0 at the start of the running sums
            // below.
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
            int k;
            // Sums columns 1 through NonEmptyColumnCount - 1 and skips column 0, matching the
            // columns that HPCalculation fills.
            int loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1;
            for (k = 1; k <= loopTo; k++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, k].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, k].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, k].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, k].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, k].Value));
                // Row 14 and row 19 are rounded per column before being added, while the other
                // rows are summed as stored.
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, k].Value)));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, k].Text));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, k].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, k].Text));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, k].Value)));
            }
        }
        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
            // A negative figure is a loss. It goes into cell [0,2] as a positive amount and income
            // cell [2,1] is zeroed; otherwise the loss is 0 and the income text is copied.
            if ((Conversion.Val(txtHousePropIncome.Text) < 0))
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(-Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = txtHousePropIncome.Text;
            }
            // Copies rows 1 to 13 of the set-off sheet's last column into rows 0 to 12, column 1,
            // of the brought-forward sheet, 13 cells in all, so both sheets must have at least
            // that many rows.
            int i = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
                i += 1;
            }
            while (i <= 12);
        }
        private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
        {
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalaryIncome.Text));
            // Salary goes into row 1, column 1, of the current-year set-off sheet and is then
            // mirrored the same way as house property.
            sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtSalaryIncome.Text);
            int i = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
                i += 1;
            }
            while (i <= 12);
        }

        private void sprLTCG_Change(object sender, ChangeEventArgs e)
        {
            // Row 96 = row 94 - row 95, floored at 0 only when row 94 is positive. Rows 100000 and
            // 30000 give 70000, and 100000 and 150000 give 0. Row 94 at -5000 with row 95 at 0
            // gives -5000 unclamped.
            if ((Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value) > 0))
            {
                if ((Conversion.Val(sprLTCG_Sheet1.Cells[95, 4].Value) >= Conversion.Val(sprLTCG_Sheet1.Cells[94, 4].Value)))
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
            CalculateTotalCG();
        }
        private void sprSTCG_Change(object sender, ChangeEventArgs e)
        {
            // Any short-term grid edit only triggers the combined capital-gains recalculation.
            CalculateTotalCG();
        }
        private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
        {
        }

        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // The wait cursor stays up while AcknowledgementPreview runs, and the default cursor
            // is restored once it returns.
            Cursor = Cursors.WaitCursor;
            AcknowledgementPreview();
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Sums column 1 over rows 0 to NonEmptyRowCount - 1 of the passed sheet. The result always
        /// goes to sprLTCG_Sheet1 at the given cell, never to the passed sheet, which is only read.
        /// </summary>
        private void SetTotalDeduction(ref SheetView Spread, int RowToSet, int ColToSet)
        {
            var ButtonCell = new ButtonCellType();
            double dblTempVal = 0;
            int i;
            for (i = 0; i <= Spread.NonEmptyRowCount - 1; i++)
            {
                dblTempVal = dblTempVal + Conversion.Val(Spread.Cells[i, 1].Value);
            }
            // A zero sum, including positives and negatives that cancel out, shows a "Details"
            // button with value 0. Any other sum becomes both the button caption and the cell
            // value.
            if ((dblTempVal == 0))
            {
                ButtonCell.Text = "Details";
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = ButtonCell;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = 0;
            }
            else
            {
                ButtonCell.Text = Conversions.ToString(dblTempVal);
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = ButtonCell;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = dblTempVal;
            }
        }

        private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
        {
            // Total brought-forward set-off is row 15, columns 2 to 4, of the losses sheet.
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 4].Value));
            // Rows are matched by exact, case-sensitive label text in column 0, so every matching
            // row is updated and a row whose label differs at all is left untouched.
            var loopTo = (short)(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                if ((Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text, "111A (STCG on shares where STT paid)", false) == 0))
                {
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 5].Value));
                }
                if ((Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[i, 0].Text, "112 (LTCG on others)", false) == 0))
                {
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 5].Value));
                }
            }
        }
    }
}
