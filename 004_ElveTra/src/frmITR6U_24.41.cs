/*
 * Event handlers keep a tax-return form's computed boxes in step with what the user enters. Most
 * handlers read box text as numbers with Conversion.Val, add or compare the values, and write the
 * result into another box. Setting that box's Text raises its own TextChanged, so any handler on
 * it runs next and totals cascade down the form. Four donation grids are re-totalled on every cell
 * change into per-grid boxes that feed grand totals. Two grids gain a row when the user advances
 * past the end, and a popup sub-editor fills two cells of the business-activity grid.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val turns blank or non-numeric text into 0, so "1200" and "" give "1200".
            // Appending "" converts the double sum back to text.
            txtTaxPayableOnTotalIncome.Text = Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + "";
        }

        private void txtSplRateTax_TextChanged(object sender, EventArgs e)
        {
            // Uses the same formula as the normal-rate handler, so a change to either input gives
            // the same total.
            txtTaxPayableOnTotalIncome.Text = Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + "";
        }



        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of tax plus total surcharge, rounded to a whole number: (10000 + 500) *
            // 0.04 = 420. Math.Round on a double rounds midpoints to even, so 12.5 becomes 12.
            txtEduCess.Text =  Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04) +"";
            // Reads the cess written on the line above, so cess must be set first: 10000 + 500 +
            // 420 = 10920.
            txtGrossTaxLiability.Text = Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text) + "";
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            // Gross tax payable is the larger of deemed tax and gross liability, and a tie takes
            // gross liability. With deemed 12000 and liability 10920 the result is 12000.
            txtGrossTaxPayable.Text = Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text) ? Conversion.Val(txtdeemedTax.Text) + "" : Conversion.Val(txtGrossTaxLiability.Text) + "";
            // The current-year box is updated only when Sec115BBA_115BABapp returns false.
            // Otherwise it keeps its old value.
            if (!Sec115BBA_115BABapp())
            {
                txtTaxUs115JBCurrAssYr.Text = Conversion.Val(txtdeemedTax.Text) + "";
            }
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Same comparison as the deemed-tax handler, so either input refreshes gross tax
            // payable the same way.
            txtGrossTaxPayable.Text = Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text) ? Conversion.Val(txtdeemedTax.Text) + "" : Conversion.Val(txtGrossTaxLiability.Text) + "";
            if (!Sec115BBA_115BABapp())
            {
                txtTaxOthProvCurrAssYr.Text = Conversion.Val(txtGrossTaxLiability.Text) + "";
            }
        }

        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            // Totals are reset to 0 so every cell change re-sums the grid from scratch instead of
            // adding onto old totals.
            txtAmtDonationA.Text = 0 + "";
            txtELgAmtDonationA.Text = 0 + "";
            txtCashDonationA.Text = 0 + "";
            txtOthDonationA.Text = 0 + "";

            // With no non-empty rows the bound is -1, the loop never runs, and all four totals
            // stay 0.
            short loopTo = Convert.ToInt16(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (short SRow = 0; SRow <= loopTo; SRow++)
            {
                spr80GA_Sheet1.Cells[SRow, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[SRow, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[SRow, 7].Value);
                // The running total lives in the box text itself: each pass re-reads it with Val
                // and adds the raw cell value using late-bound Operators.AddObject.
                txtCashDonationA.Text = Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[SRow, 6].Value) + "";
                txtOthDonationA.Text = Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[SRow, 7].Value) + "";
                txtAmtDonationA.Text = Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[SRow, 8].Value) + "";
                // Column 9 is summed as entered. Unlike column 8, it is not computed here.
                txtELgAmtDonationA.Text = Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[SRow, 9].Value) + "";
            }
        }

        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationB.Text = 0 + "";
            txtELgAmtDonationB.Text = 0 + "";
            txtCashDonationB.Text = 0 + "";
            txtOthDonationB.Text = 0 + "";

            // Same totalling as the first grid, over the same column layout.
            int loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int SRow = 0; SRow <= loopTo; SRow++)
            {
                spr80GB_Sheet1.Cells[SRow, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[SRow, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[SRow, 7].Value);
                txtCashDonationB.Text = Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[SRow, 6].Value) + "";
                txtOthDonationB.Text = Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[SRow, 7].Value) + "";
                txtAmtDonationB.Text = Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[SRow, 8].Value) + "";
                txtELgAmtDonationB.Text = Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[SRow, 9].Value) + "";
            }
        }

        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationD.Text = 0 + "";
            txtELgAmtDonationD.Text = 0 + "";
            // The D cash box is named txtCashDonationd, and the grand cash total reads that same
            // name.
            txtCashDonationd.Text = 0 + "";
            txtOthDonationD.Text = 0 + "";

            int loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int SRow = 0; SRow <= loopTo; SRow++)
            {
                // This grid is shifted one column right: columns 7 and 8 sum into 9, and the
                // amount summed into txtELgAmtDonationD comes from column 10.
                spr80GD_Sheet1.Cells[SRow, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[SRow, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[SRow, 8].Value);
                txtCashDonationd.Text = Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[SRow, 7].Value) + "";
                txtOthDonationD.Text = Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[SRow, 8].Value) + "";
                txtAmtDonationD.Text = Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[SRow, 9].Value) + "";
                txtELgAmtDonationD.Text = Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[SRow, 10].Value) + "";
            }
        }

        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationC.Text = 0 + "";
            txtELgAmtDonationC.Text = 0 + "";
            txtCashDonationC.Text = 0 + "";
            txtOthDonationC.Text = 0 + "";

            int loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int SRow = 0; SRow <= loopTo; SRow++)
            {
                // Same column layout and totalling as the first two grids.
                spr80GC_Sheet1.Cells[SRow, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[SRow, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[SRow, 7].Value);
                txtCashDonationC.Text = Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[SRow, 6].Value) + "";
                txtOthDonationC.Text = Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[SRow, 7].Value) + "";
                txtAmtDonationC.Text = Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[SRow, 8].Value) + "";
                txtELgAmtDonationC.Text = Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[SRow, 9].Value) + "";
            }
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            // Although named for the A box, the handler rebuilds the grand cash total from all
            // four per-grid boxes: 100 + 0 + 50 + 0 gives "150".
            txtTotalCashDonat80G.Text = Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text) + "";
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            // Grand total of the other-mode amounts from all four grids.
            txtTotalOthDonat80G.Text = Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text) + "";
        }

        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text) + "";
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            // Grand total of the amounts summed from each grid's last amount column.
            txtTotalElgDonation.Text = Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text) + "";
        }

        private void txtInterestExmptIncome_TextChanged(object sender, EventArgs e)
        {
            // Negative agricultural income is clamped to 0 before it is copied or added: -500
            // becomes "0".
            if (Conversion.Val(txtNetAgriIncome.Text) < 0)
            {
                txtNetAgriIncome.Text = 0 + "";
            }

            // Copies the clamped value, so txtAgriIncome never receives the negative amount.
            txtAgriIncome.Text = txtNetAgriIncome.Text;

            // The exempt income total is the sum of five boxes, read after clamping.
            txtISchEITotal.Text = Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + "";
        }
        private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
        {
            // Adds a row only when the user moves forward past the end, so data entry can continue
            // into a fresh row.
            if (e.AdvanceNext)
            {
                sprBusinessActivity_Sheet1.RowCount += 1;
            }
        }

        private void sprBusinessActivity_SubEditorClosed(object sender, SubEditorClosedEventArgs e)
        {
            // The sub-editor is cast to FpSpread; the popup list is itself a spread.
            var sprBusinessActivity = (FpSpread)e.SubEditor;
            // Nothing is copied unless a row was selected in the popup.
            if (sprBusinessActivity.ActiveSheet.SelectionCount > 0)
            {
                int col = e.Column;
                // Only edits in column 0 copy values back; closing the popup from other columns
                // does nothing.
                if (col == 0)
                {
                    if (sprBusinessActivity.ActiveSheet.NonEmptyRowCount != 0)
                    {
                        // Popup column 3 goes to grid column 0 and popup column 2 to grid column
                        // 1, both taken from the popup's active row.
                        sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = sprBusinessActivity.ActiveSheet.Cells[sprBusinessActivity.ActiveSheet.ActiveRowIndex, 3].Text;
                        sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = sprBusinessActivity.ActiveSheet.Cells[sprBusinessActivity.ActiveSheet.ActiveRowIndex, 2].Text;
                    }
                }
            }
        }

        private void sprBBS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Same row growth as the business-activity grid.
                sprBBS_Sheet1.RowCount += 1;
            }
        }

        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            // Total relief is the sum of the two relief boxes.
            txtTotalRelief.Text = Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) + "";
        }

        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            // Total interest adds the four interest boxes.
            txtTotalInterest.Text = Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + "";
        }



        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            // Net liability is tax minus relief, floored at 0: 5000 - 6000 gives "0", and 5000 -
            // 1200 gives "3800".
            if (Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) < 0)
            {
                txtNetTaxLiability.Text = 0 + "";
            }
            else
            {
                txtNetTaxLiability.Text = Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) + "";
            }
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability is net liability plus interest; the interest handler below uses
            // the same formula, so either change refreshes it.
            txtAggregateLiability.Text = Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text) + "";
        }

        private void txtTotalInterest_TextChanged(object sender, EventArgs e)
        {
            txtAggregateLiability.Text = Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text) + "";
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            // Copies the TCS total as a number, so Val normalises the text, e.g. "0500" becomes
            // "500".
            txtTCSPaid.Text = Conversion.Val(txtTotalTCS.Text) + "";
        }

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            // Surcharge total comes first; cess and gross liability are then recomputed here in
            // that order, each reading the value just written.
            txtTotalSur.Text = Conversion.Val(txtSur25.Text) + Conversion.Val(txtSurcharge.Text) + "";
            txtEduCess.Text = Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04) + "";
            txtGrossTaxLiability.Text = Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text) + "";
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            // All four paid-tax boxes share this formula, so any one changing refreshes the total.
            txtTotalTaxesPaid.Text = Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + "";
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + "";
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + "";
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + "";
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            // Refreshes gross liability when cess changes on its own, such as by a direct edit.
            txtGrossTaxLiability.Text = Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text) + "";
        }
    }
}
