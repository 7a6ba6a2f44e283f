/*
 * Keeps this form's derived tax figures in step with user input: each handler re-reads numeric
 * text boxes or Spread grid cells through Conversion.Val, which yields 0 for blank or non-numeric
 * text, then writes sums, differences or zero-floored results into other boxes or cells. Tax
 * components are combined into txtTaxPayableOnTotalIncome, from which surcharge, cess and gross
 * liability are derived; net liability plus interest is then weighed against total taxes paid to
 * give either a payable or a refund. House property and capital gain figures are also posted into
 * fixed cells of the current-year set-off grid, and that grid's changes update the current-year
 * loss total. Grid edit handlers recompute a per-row balance column, and a Schedule K grid gains a
 * row on forward advance.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Newtonsoft.Json;
using FarPoint.CalcEngine;
using Syncfusion.DocIO;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Rebuilds the seller TDS total from scratch on every change by summing column 10 of each
        /// non-empty row, so deleted or edited rows are never double counted.
        /// </summary>
        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Resets the total first because each loop step adds onto the value already in the
            // text box.
            txtSellerTDS.Text = Conversions.ToString(0);
            // Upper bound is inclusive; with no non-empty rows it is -1, the loop body never runs
            // and the total stays "0".
            int num = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
            int num2 = 0;
            while (true)
            {
                int num3 = num2;
                int num4 = num;
                if (num3 > num4)
                {
                    break;
                }

                // Operators.AddObject adds the parsed running total to the raw cell value with
                // late binding, so the cell may hold a number or numeric text; the result is
                // written back as text and re-parsed on the next row.
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[num2, 10].Value));
                checked
                {
                    // checked makes an Int32 overflow throw rather than wrap, though the bound
                    // above keeps the index within the row count.
                    num2++;
                }
            }
        }

        /// <summary>
        /// Recomputes column 16 of the edited row only; CompareString with false is a
        /// case-sensitive, ordinal match, so the text must equal "O - Other PAN" exactly.
        /// </summary>
        private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                // For "O - Other PAN" rows column 6 is ignored: with col7 = 500 and col10 = 300,
                // col16 becomes 200.
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1
                    .Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            }
            else
            {
                // Other rows add column 6: col6 = 1000, col7 = 500, col10 = 300 gives col16 =
                // 1200; blank cells count as 0.
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1
                    .Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1
                    .Cells[e.Row, 10].Value));
            }
        }

        /// <summary>
        /// Same rule as the 26QB grid with every column shifted left by one: columns 5, 6 and 9
        /// feed result column 15.
        /// </summary>
        private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                // With col6 = 800 and col9 = 100 the result is 700, whatever is in column 5.
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1
                    .Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
            else
            {
                // With col5 = 1000, col6 = 800 and col9 = 100 the result is 1700.
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1
                    .Cells[e.Row, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1
                    .Cells[e.Row, 9].Value));
            }
        }

        private void txtHousePropIncome_TextChanged(object sender, System.EventArgs e)
        {
            // Chooses exactly one destination for the house property figure, checking the two
            // exempt-income boxes first, then the "Yes" flag; the other two destinations are not
            // written on this call.
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0.0)
            {
                // IIf evaluates both branches before choosing, so a negative figure such as -20000
                // is written as 0 and a positive one as-is.
                txtBt2IncomeFromHP.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }

            else if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                txtPartB37i.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }

            else
            {
                txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }
            // Splits the signed figure across two set-off cells so that one of them always holds
            // 0: 50000 goes to [1,1] with [0,2] = 0, while -50000 puts 50000 in [0,2] and 0 in
            // [1,1].
            if (Conversion.Val(txtHousePropIncome.Text) >= 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtHousePropIncome.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(-Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
            }

            #region Applicability_PartBTIB1 Condition
            // Runs only after the text boxes and the set-off grid are updated.
            Applicability_PartBTIB1();
            #endregion
        }

        /// <summary>
        /// The set-off cell receives only the non-negative short-term figure, but the combined
        /// total below uses the signed value.
        /// </summary>
        private void txtShortTerm_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtShortTerm.Text) >= 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtShortTerm.Text);
            }

            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }

            // Floors the combined gain at zero: short-term -30000 and long-term 20000 sum to
            // -10000, so the total shows 0.
            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0.0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        /// <summary>
        /// Mirror of the short-term handler, using row 6 of the set-off grid instead of row 5.
        /// </summary>
        private void txtLongTerm_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtLongTerm.Text) >= 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(txtLongTerm.Text);
            }

            else
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = 0;
            }

            // Same zero-floored sum as in txtShortTerm_TextChanged, so both handlers give the same
            // total for the same inputs.
            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0.0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        /// <summary>
        /// Reads the three loss columns of grid row 17 on any change in the grid, not only edits to
        /// that row, and adds them into the current-year loss.
        /// </summary>
        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtCurrentYearLoss.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 4].Value)));
            #region Applicability_PartBTIB1 Condition
            // Called after txtCurrentYearLoss is refreshed, matching the order used for house
            // property income.
            Applicability_PartBTIB1();
            #endregion
        }

        /// <summary>
        /// This handler and the next four repeat the same formula: five tax components minus the
        /// rebate, floored at zero.
        /// </summary>
        private void txtNormalRateTax_TextChanged(object sender, System.EventArgs e)
        {
            // A result of exactly 0 takes the else branch, which writes the same 0.
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                // Normal tax 50000 with special-rate tax 10000 and rebate 12500 gives 47500.
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }

            else
            {
                // Normal tax 50000 with rebate 60000 gives -10000, shown as 0.
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtSplRateTax_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }

            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnAnonymousDonations_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }

            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnMaxMarginalRate_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }

            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtRebate_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }

            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Surcharge must be set before cess, and cess before gross liability, because each later
        /// line reads the text just written.
        /// </summary>
        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            // The threshold test includes agricultural income, but the surcharge itself is
            // computed on the tax alone.
            if (Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 10000000.0)
            {
                // Tax 10000000 plus agricultural income 1 passes the test, so surcharge is
                // Math.Round(750000) = 750000; Math.Round rounds halves to even, so 12.5 becomes
                // 12.
                txtSurcharge.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableOnTotalIncome.Text) * 0.075));
            }
            else
            {
                txtSurcharge.Text = "0";
            }

            // Continuing the example, cess is Math.Round(10750000 × 0.04) = 430000 and gross
            // liability is 11180000; tax 200000 with no surcharge gives cess 8000 and gross
            // 208000.
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        /// <summary>
        /// Repeats the cess and gross steps so a surcharge changed directly still flows through; on
        /// the same inputs it reproduces what the tax handler wrote.
        /// </summary>
        private void txtSurcharge_TextChanged(object sender, System.EventArgs e)
        {
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, System.EventArgs e)
        {
            // Passing the text through Val normalizes it, so "1200abc" becomes "1200" and blank
            // becomes "0".
            txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, System.EventArgs e)
        {
            txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
        }

        private void txtRelief90_TextChanged(object sender, System.EventArgs e)
        {
            // This and the next handler give the same relief total whichever of the two boxes
            // changed.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtRelief91_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtInt234A_TextChanged(object sender, System.EventArgs e)
        {
            // Sums four interest boxes; blank boxes count as 0.
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            // Both this and txtTotalInterest_TextChanged recompute the same sum, so either input
            // refreshes it.
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            // The four tax-paid handlers share one formula, so editing any one of them refreshes
            // the total.
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtAggregateLiability_TextChanged(object sender, System.EventArgs e)
        {
            // Only one of payable and refund is ever non-zero; when liability equals taxes paid
            // the else branch writes 0 to both.
            if (Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))
            {
                // Liability 120000 against 100000 paid gives payable 20000 and refund 0.
                txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
                txtRefund.Text = Conversions.ToString(0);
            }

            else
            {
                // Liability 100000 against 120000 paid gives refund 20000 and payable 0.
                txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Grows the Schedule K grid by one row when the Advance event reports a forward move, so
        /// the user can keep entering rows.
        /// </summary>
        private void sprSchKPartB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The local only lets RowCount be read and written in one expression; checked
                // makes an increment beyond Int32.MaxValue throw.
                SheetView sheet1;
                (sheet1 = sprSchKPartB_Sheet1).RowCount = checked(sheet1.RowCount + 1);
            }
        }
    }
}
