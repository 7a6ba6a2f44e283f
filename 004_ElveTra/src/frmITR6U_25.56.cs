/*
 * Event handlers on a partial WinForms form that keep derived figures in step as users edit
 * FarPoint Spread grids and text boxes. Grid Change handlers reset a summary box and then re-sum
 * one or more columns over the rows from 0 to NonEmptyRowCount - 1. Text box handlers recompute
 * dependent boxes with Conversion.Val, which reads empty or non-numeric text as 0. Several
 * handlers call others directly with null arguments to drive a chain of recalculation, and that
 * order matters. MouseDown handlers record the clicked grid in TPITRMod1.activeSpread, and Advance
 * handlers append a row when the user moves forward past the end of a grid.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Rebuilds all four totals from zero on every edit, so they always reflect the whole grid
        /// rather than a running increment.
        /// </summary>
        private void spr80GGC_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            // When the grid has no non-empty rows the bound is -1, the loop body never runs, and
            // every total stays at "0".
            var loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
            {
                spr80GGC_Sheet1.Cells[arow, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[arow, 1].Value, spr80GGC_Sheet1.Cells[arow, 2].Value);
                // Each total is kept as text: the box is parsed, the cell is added and the result
                // is written back. With cash cells of 500 and 250, the box goes "0", "500", "750".
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[arow, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[arow, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[arow, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[arow, 4].Value));
            }
        }

        /// <summary>
        /// Re-sums column 7 of the grid into one total box.
        /// </summary>
        private void sprsch80LA_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            // Reset to empty rather than "0". Val reads this as 0, but if the grid has no rows the
            // box is left blank.
            txtsch80LATotal.Text = "";
            var loopTo = (short)(sprsch80LA_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[arow, 7].Value));
        }

        /// <summary>
        /// Splits the gap between net tax payable and refund into two boxes and clamps negatives,
        /// so at most one box is non-zero. Payable 1000 and refund 300 give TaxPay 700, and
        /// NetRefund -700 becomes 0.
        /// </summary>
        private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
        {
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0d)
                txtTaxPay115TD.Text = Conversions.ToString(0);
            if (Conversion.Val(txtNetRefund115TD.Text) < 0d)
                txtNetRefund115TD.Text = Conversions.ToString(0);
        }

        private void txtBalance115AD_TextChanged(object sender, EventArgs e)
        {
            // Pushes the balance into a fixed cell (row 74, column 4) of the LTCG grid, with empty
            // text stored as 0.
            sprLTCG_Sheet1.Cells[74, 4].Value = Conversion.Val(txtBalance115AD.Text);
        }

        private void txtBalance112A_TextChanged(object sender, EventArgs e)
        {
            sprLTCG_Sheet1.Cells[40, 4].Value = Conversion.Val(txtBalance112A.Text);
        }

        /// <summary>
        /// Recomputes each row's derived columns in place.
        /// </summary>
        private void sprBBS_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            var loopTo = (short)(sprBBS_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
            {
                // The steps are ordered because column 9 uses the new column 7 and column 11 uses
                // the new column 9. Example: cols 4/5/6 = 10/20/30 give col 7 = 60; col 8 = 40
                // gives col 9 = 100; col 10 = 25 gives col 11 = 75.
                sprBBS_Sheet1.Cells[arow, 3].Value = Conversion.Val(sprBBS_Sheet1.Cells[arow, 1].Value) - Conversion.Val(sprBBS_Sheet1.Cells[arow, 2].Value);
                sprBBS_Sheet1.Cells[arow, 7].Value = Conversion.Val(sprBBS_Sheet1.Cells[arow, 5].Value) + Conversion.Val(sprBBS_Sheet1.Cells[arow, 6].Value) + Conversion.Val(sprBBS_Sheet1.Cells[arow, 4].Value);
                sprBBS_Sheet1.Cells[arow, 9].Value = Conversion.Val(sprBBS_Sheet1.Cells[arow, 8].Value) + Conversion.Val(sprBBS_Sheet1.Cells[arow, 7].Value);
                sprBBS_Sheet1.Cells[arow, 11].Value = Conversion.Val(sprBBS_Sheet1.Cells[arow, 9].Value) - Conversion.Val(sprBBS_Sheet1.Cells[arow, 10].Value);
            }
        }

        private void sprIASDetails_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as the active one in the shared field that other code reads.
            TPITRMod1.activeSpread = sprIASDetails;
        }

        /// <summary>
        /// Re-sums column 1 of the grid into the pass-through income box.
        /// </summary>
        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            txtOS_SI_PassIncome.Text = "";
            var loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[arow, 1].Value));
        }

        private void cbo115BA_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The | and & operators evaluate both operands. If either combo's text contains "115",
            // the current-year fields are cleared, the group box is disabled and the three no-AY
            // controls are enabled.
            if (cbo115BA.Text.Contains("115") | cboSectionCurrAY.Text.Contains("115"))
            {
                cboTurnOver.Text = "";
                grb115BA.Enabled = false;
                cboSection115CurrAY.Text = "";
                cboSectionCurrAY.Text = "";
                txtSection115CurrAYRecNo.Text = "";
                mskSection115CurrAYDate.Text = "";
                cboSection115BAnoAY.Enabled = true;
                txtReceiptNo115BA.Enabled = true;
                msk115BAFormFiledDate.Enabled = true;
                if (Operators.CompareString(cbo115BA.Text, "", false) == 0 & Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0)
                {
                    grb115BA.Enabled = true;
                }
            }
            else
            {
                // With no "115" in either combo, the group box is re-enabled and the three no-AY
                // controls are disabled.
                grb115BA.Enabled = true;
                cboSection115BAnoAY.Enabled = false;
                txtReceiptNo115BA.Enabled = false;
                msk115BAFormFiledDate.Enabled = false;
            }
        }

        private void chkOI_CheckedChanged(object sender, EventArgs e)
        {
            // Copies seven fixed cells from column 4 of the OI grid into column 5 of the SchBP
            // grid. This runs on any check change, whether the box is being checked or unchecked.
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value);
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value);
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value);
            sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value);
        }

        private void sprBBS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBBS;
        }

        private void sprBBSDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBBSDetail;
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            // The five income heads are re-summed whenever the salary box changes.
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing the return period reruns the additional-liability calculation so the new
            // rate takes effect.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // Aggregate liability is payable plus refund claimed, minus the sum of the amount
            // payable on the last valid return, regular SA and refundable. Example: 10000 + 0 -
            // (4000 + 1000 + 500) = 4500.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            // A positive refund claimed keeps this result in the not-issued box and zeroes the
            // issued box.
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            // A positive refund issued puts the same formula, with the issued refund in place of
            // the claimed one, into the issued box and zeroes the not-issued box. If both refunds
            // are positive, this later block wins.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward off the last cell, so one row is
            // appended to let entry continue.
            if (e.AdvanceNext)
                sprITRUReturn_Sheet1.RowCount += 1;
        }

        private void sprReasons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUReasons_Sheet1.RowCount += 1;
        }

        private void sprITRUTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment_Sheet1.RowCount += 1;
        }

        private void sprITRUTxPayment2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment2_Sheet1.RowCount += 1;
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are zeroed first, so every branch below leaves a defined value.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double lvalue;
            // The base is the two aggregate liabilities minus the 234F amount, and only a positive
            // base attracts additional liability.
            lvalue = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (lvalue > 0d)
            {
                // SelectedIndex 0 to 3 maps to rates of 25%, 50%, 60% and 70%. Any other index,
                // including -1 when nothing is selected, gives 0. Example: a base of 4500 at index
                // 1 gives 2250.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round rounds halves to even, so a product of 2250.5 becomes 2250.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.25d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.6d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.7d));
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // Net payable must be recomputed before tax due. Reversing these calls would subtract
            // from the net amount zeroed at the top of this handler.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            // Passing the value through Val stores the total as a plain number, with empty text
            // becoming "0".
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable minus tax already paid under 140B, floored at 0.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is both aggregate liability boxes plus the additional liability.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The comparison is case-sensitive and exact, so only "Yes" recomputes
            // last-valid-return income. Any other text zeroes it.
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                txtITRUTotHead_TextChanged(null, null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }

            // Pulls total income, tax payable and refund from the main return boxes into the ITR-U
            // boxes. The last two are copied as raw text.
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            // Re-sums column 3 of the tax payment grid into the 140B box, starting from "0".
            txtITRU140B.Text = Conversions.ToString(0);
            var loopTo = (short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[arow, 3].Value));
        }

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            int arow;
            // Does the same for the second payment grid into its own box.
            txtITRU140B2.Text = Conversions.ToString(0);
            var loopTo = (short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
            for (arow = 0; arow <= loopTo; arow++)
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[arow, 3].Value));
        }

        private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }

        private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            // Income on the last valid return is taken as Part B-TI total income minus the sum of
            // the heads. For example, 800000 - 650000 = 150000.
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the acknowledgement number and date into the main receipt fields. The date
            // is copied only when the acknowledgement text changes.
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }
    }
}
