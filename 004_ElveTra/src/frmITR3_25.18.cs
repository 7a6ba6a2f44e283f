/*
 * Recomputes derived tax and income figures on the form whenever an input box or spreadsheet cell
 * changes. Each TextChanged handler reads other boxes through Conversion.Val, which reads
 * non-numeric text as 0, and writes a sum, difference or floored difference into a result box.
 * Assigning a Text raises that box's own TextChanged, so one result can feed further handlers in a
 * chain. The FarPoint sheet handlers derive rows in the house-property, long-term gain and set-off
 * sheets, then refresh form totals or call CalculateTotalCG. TPITRMod1.dblExemptionSlab is shared
 * state that two handlers may set before they compare against it.
 */
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;
using System.Drawing.Imaging;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Works out how much of the special-rate income is left after it fills whatever exemption
        /// slab the normal income leaves unused. With slab 300000, balance 500000 and special
        /// 350000, normal income is 150000, so 150000 of slab is free and the result is 350000 -
        /// 150000 = 200000; with balance 800000 and special 100000 the free slab is negative and
        /// the full 100000 is kept.
        /// </summary>
        private void txtSplIncome_TextChanged(object sender, EventArgs e)
        {
            long dbTotalIncome;
            long dbSplBal;

            // When the flag is false the shared slab keeps whatever value it already holds; this
            // handler does not reset it.
            if (blnNewTaxRegime == true)
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }

            // The checked casts throw OverflowException instead of wrapping if a value is outside
            // the long range; Math.Round rounds halves to even.
            dbTotalIncome = checked((long)Math.Round(Conversion.Val(txtBalanceTotalIncome.Text)));
            dbSplBal = checked((long)Math.Round(Conversion.Val(txtSplIncome.Text)));
            long dbNormalBal = checked((long)Math.Round(TPITRMod1.dblExemptionSlab - (dbTotalIncome - dbSplBal)));

            if (dbNormalBal > 0)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(checked(dbSplBal - dbNormalBal));
            }
            else
            {
                txtSchSITotalIncome.Text = Conversions.ToString(dbSplBal);
            }
        }




        /// <summary>
        /// Balance is gross income less both deductions, floored at 0, for example 500000 - 0 -
        /// 150000 = 350000.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
            }
        }

        /// <summary>
        /// Rounds the balance in place, then derives the aggregate income and the schedule amount
        /// from it; the rounding must come first because every later step reads the rewritten box.
        /// </summary>
        private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text))));

            // A negative special-rate figure is clamped to 0 before it is subtracted below, so it
            // cannot raise the aggregate.
            if (Conversion.Val(txtSchSITotalIncome.Text) < 0)
            {
                txtSchSITotalIncome.Text = Conversions.ToString(0);
            }

            if (blnNewTaxRegime == true)
            {
                TPITRMod1.dblExemptionSlab = 300000;
            }

            // Let d be balance minus special income. The aggregate is d, or d plus agricultural
            // income, only when d exceeds the slab; otherwise it is 0. For example balance 800000,
            // special 200000, agricultural 50000, slab 300000 gives d = 600000 and an aggregate of
            // 650000, while d = 250000 gives 0. A negative agricultural figure with d above the
            // slab also falls through to 0.
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            else if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > TPITRMod1.dblExemptionSlab & Conversion.Val(txtAgriIncome.Text) == 0)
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

            // The compare is binary and so case-sensitive: only the exact text "No" copies the
            // balance into the schedule; any other text, including "no", writes 0.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                sprSCHAMT_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBalanceTotalIncome.Text);
            }
            else
            {
                sprSCHAMT_Sheet1.Cells[0, 3].Value = 0;
            }
            // The sheet handler is called directly with null sender and arguments, so that handler
            // has to keep working without them.
            sprSCHAMT_Change(null, null);

        }

        /// <summary>
        /// Total short-term gain is the plain sum of the four rate boxes, with no floor at zero.
        /// </summary>
        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCG20Per.Text));
        }

        /// <summary>
        /// Rebuilds txtLTCG from the 10, 125, 20 and DTAA-rate boxes on every call.
        /// </summary>
        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
        }

        /// <summary>
        /// Cess is 4 percent of income plus surcharge, rounded: 100000 + 10000 gives 4400 and a
        /// total of 114400. The cess box is written before the total so that the total reads the
        /// new cess.
        /// </summary>
        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // The checked int cast throws OverflowException when the cess exceeds the int range.
            txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text))) * 0.04)));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));

        }

        /// <summary>
        /// Same two steps as the income handler, so a change in either input gives the same cess
        /// and total.
        /// </summary>
        private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text))) * 0.04)));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));

        }

        private void txtdeemedEducation_TextChanged(object sender, EventArgs e)
        {
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));

        }

        /// <summary>
        /// Tax on total income is normal plus special tax less rebate, floored at 0: 50000 + 20000
        /// - 10000 gives 60000.
        /// </summary>
        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text))) > 0)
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
            // This difference is not floored, so a rebate above the tax gives a negative figure,
            // for example 12000 - 12500 = -500.
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        private void txtRebate87A_TextChanged(object sender, EventArgs e)
        {
            txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
        }

        private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }




        /// <summary>
        /// Remaining payable is gross less the amount already paid, floored at 0.
        /// </summary>
        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text))) < 0)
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
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        /// <summary>
        /// Net liability is the remaining payable less total relief, floored at 0.
        /// </summary>
        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text))) < 0)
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
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }

        /// <summary>
        /// Aggregate liability adds the total interest box as it currently stands, without
        /// recomputing it.
        /// </summary>
        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }



        /// <summary>
        /// Column 0 never triggers the calculation. The checked short cast throws if the column
        /// index exceeds the short range.
        /// </summary>
        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (e.Column > 0)
            {
                HPCalculation(checked((short)e.Column));
            }
            // This check runs after the calculation and for every column, including 0. The "False"
            // branch of the calculation never reads row 5, so the reset does not alter the figure
            // just computed.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
        }

        /// <summary>
        /// Derives rows 12 to 19 of one property column, then rebuilds every form total from all
        /// property columns. Example: annual value 240000, unrealised rent 0, taxes 12000 gives row
        /// 12 = 12000 and row 13 = 228000; with row 4 "True" and row 5 = 0.5, row 14 = 114000, row
        /// 15 = 34200, and interest 200000 in row 16 makes row 17 = 234200; with row 18 = 0, row 19
        /// = -120200.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double annualValue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[09, intCol].Value));
            double unrealRent = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intCol].Value));
            double taxesPaid = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intCol].Value));

            double constBorrowOrectMod = unrealRent + taxesPaid;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = constBorrowOrectMod;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = annualValue - constBorrowOrectMod;
            // Row 13 is floored at 0, so deductions larger than the annual value never make it
            // negative.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) < 0)
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            // Row 5 scales row 13 only when row 4 holds "True"; otherwise row 13 is used whole.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
            }

            // Row 15 is 30 percent of row 14, rounded, and 0 when row 14 is zero or negative.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) > 0)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) * 0.30));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }

            sprHouseProperty_Sheet1.Cells[17, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intCol].Value)));

            // Row 19 can go negative, because row 17 may exceed row 14 as in the example above.
            sprHouseProperty_Sheet1.Cells[19, intCol].Text = Conversions.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, intCol].Value)));

            // Each total below is built as its own text plus one column's value, so the boxes are
            // cleared first to restart the running sums instead of adding onto the previous
            // totals.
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


            {
                // Sums columns 1 through NonEmptyColumnCount - 1; with 4 non-empty columns that is
                // columns 1, 2 and 3, and column 0 is left out as in the change handler.
                int loopTo = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
                for (int j = 1; j <= loopTo; j++)
                {
                    txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, j].Value)));

                    txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, j].Value)));

                    txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, j].Value)));

                    txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, j].Value)));

                    txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, j].Value)));

                    txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, j].Value))));

                    txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, j].Text));

                    txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, j].Value)));

                    txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, j].Text));
                    txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, j].Value))));
                }
            }
        }

        /// <summary>
        /// A negative house-property figure goes into the set-off sheet as a loss of the same size,
        /// with the income cell zeroed; a positive one goes in as income with the loss cell zeroed.
        /// For example -150000 puts 150000 in cell [0,2] and 0 in [2,1].
        /// </summary>
        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
            if (Conversion.Val(txtHousePropIncome.Text) < 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(-Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
                // The income cell receives the text itself rather than the parsed number.
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = txtHousePropIncome.Text;
            }
            // Copies 13 rows from the last column of the current-year sheet into column 1 of the
            // brought-forward sheet, shifted up one row: source row i + 1 lands in target row i,
            // for i from 0 through 12.
            int i = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = (object)(sprCurrYearSetoff_Sheet1.Cells[(i + 1), (sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text);
                i = checked(i + 1);
            }
            while (i < 0xD);
        }

        /// <summary>
        /// Writes the salary figure into cell [1,1] of the current-year sheet, then repeats the
        /// same 13-row copy as the house-property handler so that the brought-forward sheet follows
        /// the change.
        /// </summary>
        private void txtSalaryIncome_TextChanged(object sender, EventArgs e)
        {
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalaryIncome.Text));
            sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtSalaryIncome.Text);
            int i = 0;
            do
            {
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = (string)(sprCurrYearSetoff_Sheet1.Cells[(i + 1), (sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text);
                i = checked(i + 1);
            }
            while (i < 0xD);
        }

        /// <summary>
        /// Row 96 is row 94 less row 95. When row 94 is positive the result is floored at 0 (100000
        /// less 120000 gives 0); when row 94 is zero or negative it is not floored (-5000 less 1000
        /// gives -6000).
        /// </summary>
        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) > 0)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value)) >= Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)))
    {
                    sprLTCG_Sheet1.Cells[96, 4].Value = 0;
                }
                else
                {
                    sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
                }
            }
            else
            {
                sprLTCG_Sheet1.Cells[96, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[94, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[95, 4].Value));
            }
            // Row 33 is 20 percent of row 30 and row 34 is 10 percent of row 32, each rounded and
            // floored at 0; row 35 is their difference, also floored. For example 50000 and 40000
            // give 10000, 4000 and 6000.
            sprLTCG_Sheet1.Cells[33, 4].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[30, 4].Value)) * 0.2);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[33, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[33, 4].Value = 0;
            }
            sprLTCG_Sheet1.Cells[34, 4].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[32, 4].Value)) * 0.1);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[34, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[34, 4].Value = 0;
            }
            sprLTCG_Sheet1.Cells[35, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[33, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[34, 4].Value));
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[35, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[35, 4].Value = 0;
            }
            // The derived rows are written before the totals are recomputed, so CalculateTotalCG
            // sees the new values.
            CalculateTotalCG();


        }

        /// <summary>
        /// Edits in the short-term sheet derive no cells here and only trigger the shared
        /// recomputation.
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
            // The wait cursor shows while the preview is built and is restored once
            // AcknowledgementPreview returns.
            Cursor = Cursors.WaitCursor;
            AcknowledgementPreview();
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Totals column 1 over rows 0 through NonEmptyRowCount - 1 of the given sheet and shows
        /// the result as a button in the long-term sheet at the given cell, whichever sheet was
        /// passed in. Rows 1000, 2500 and an empty cell give 3500, used as both the caption and the
        /// value. The sheet reference is only read, never reassigned.
        /// </summary>
        private void SetTotalDeduction(ref FarPoint.Win.Spread.SheetView Spread, int RowToSet, int ColToSet)
        {
            FarPoint.Win.Spread.CellType.ButtonCellType buttonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
            double rtValue = 0.0;
            int loopTo = checked(Spread.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i++)
            {
                rtValue = rtValue + Conversion.Val(RuntimeHelpers.GetObjectValue(Spread.Cells[i, 1].Value));
            }

            // A zero total shows the caption "Details" and stores 0, so a negative total still
            // shows its number.
            if (rtValue == 0.0)
            {
                buttonCell.Text = "Details";
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonCell;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = 0;
            }
            else
            {
                buttonCell.Text = Conversions.ToString(rtValue);
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].CellType = buttonCell;
                sprLTCG_Sheet1.Cells[RowToSet, ColToSet].Value = rtValue;
            }

        }

        /// <summary>
        /// Brought-forward losses set off is the sum of row 17 across columns 2, 3 and 4 of the
        /// set-off sheet.
        /// </summary>
        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversions.ToString(
                Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 2].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 3].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 4].Value))
                );
        }
    }
}
