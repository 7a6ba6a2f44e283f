/*
 * Recomputes dependent figures on frmITR4U_25 whenever an input box or grid on the form changes.
 * Most handlers read their inputs with Conversion.Val, so blank or non-numeric text counts as 0,
 * and write the result back as text. Handlers feeding one another lead from income totals through
 * tax, cess, interest and payments to a payable or refund amount, which
 * cboITRUAssyr_SelectedIndexChanged copies into the txtITRU boxes. Those boxes then yield an
 * aggregate liability, an additional liability at a rate chosen by cboITRUTaxReturn, and the tax
 * still due. Grid handlers rebuild a total from zero over the non-empty rows, Advance handlers
 * append rows, and MouseDown handlers record the active grid in TPITRMod1.activeSpread.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_25 : Form
    {
        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            // The total is the sum of the five head boxes. A blank head adds 0 because
            // Conversion.Val returns 0 for empty text.
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // This baseline value stands when neither refund box is positive. In that case
            // txtITRUAggTaxLiaRefundIssue is left as it was. Example: payable 5000, refund claimed
            // 0, last valid 2000, regular SA 1000, refundable 0 gives 5000 + 0 - (2000 + 1000 + 0)
            // = 2000.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            // This test runs after the refund-claimed branch. If both refund boxes are positive,
            // this branch wins: it fills the refund-issued figure and zeroes the not-issued one.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            // A row is added only when the user advances past the grid's edge (AdvanceNext). Each
            // such advance appends exactly one row, so entry can continue in a fresh row.
            if (e.AdvanceNext)
            {
                sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
            }
        }

        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
            }
        }

        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
            }
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are reset first, so a non-positive liability leaves them at 0 before
            // the explicit recalculations at the end.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // The liability is the sum of both aggregate boxes less txtITRU234F. Only one
            // aggregate box is normally non-zero, because txtITRUAmtPayable_TextChanged zeroes the
            // other.
            double dblITRATotLia = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (dblITRATotLia > 0d)
            {
                // The rate depends on cboITRUTaxReturn's position: index 0 gives 25%, 1 gives 50%,
                // 2 gives 60%, and any other index, including -1 for no selection, gives 70%.
                // Math.Round uses banker's rounding, so a liability of 10 at 25% gives 2.5, which
                // rounds to 2.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblITRATotLia * 0.25));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblITRATotLia * 0.5));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblITRATotLia * 0.6));
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblITRATotLia * 0.7));
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // These direct calls must run in this order. The first rebuilds txtITRUNetAmtPayable
            // from the new additional liability, and the second reads that net amount to get
            // txtITRUTaxDue.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            // This normalises the entered amount through Val, so "1500abc" becomes 1500 and blank
            // text becomes 0.
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is the net amount payable less the amount in txtITRUTax140B. A payment
            // larger than the liability floors the result at 0 instead of leaving a negative
            // figure.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // The net amount payable is the sum of both aggregate liabilities plus the additional
            // liability. Here txtITRU234F is not subtracted, unlike the base used for the rate.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The comparison is case-sensitive (binary compare), so only the exact text "Yes"
            // recomputes the last-valid-return income; anything else zeroes it.
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                // This runs before txtITRUTotIncPartBTI is refreshed below, so the difference uses
                // the value already in that box.
                txtITRUTotHead_TextChanged(null, null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }

            // These lines copy totals from the main computation into the txtITRU boxes, on
            // whichever branch was taken.
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            // NonEmptyRowCount minus 1 gives the last row index. For an empty grid this is -1, so
            // the loop is skipped and the total stays 0.
            int ubound = Conversions.ToInteger(Operators.SubtractObject(sprITRUTxPayment_Sheet1.NonEmptyRowCount, 1));
            // Under checked, the counter is narrowed to short on every step, so iterating past row
            // 32767 throws OverflowException.
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                // Column 3 holds each payment amount. The running total is kept as text and
                // re-parsed with Val on every row.
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[w, 3].Value));
            }
        }

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            int ubound = Conversions.ToInteger(Operators.SubtractObject(sprITRUTxPayment2_Sheet1.NonEmptyRowCount, 1));
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[w, 3].Value));
            }
        }

        private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            // The last grid clicked is the one held in the shared TPITRMod1.activeSpread field.
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }

        private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            // This income is the Part B total income less the sum of heads. It can be negative
            // when the heads exceed the total.
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
        {
            // A house-property loss is capped at -200000. A larger loss is rewritten in the box
            // itself before any total is formed.
            if (Conversion.Val(txtHouseIncome.Text) < -200000d)
            {
                txtHouseIncome.Text = Conversions.ToString(-200000);
            }

            // When cboNewTaxRegime is exactly "Yes" and house income is negative, the loss is left
            // out of gross total income. Otherwise all four income boxes are added. The
            // non-short-circuit & evaluates both tests every time.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(txtHouseIncome.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncom.Text));
                txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncom.Text));
                txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
        }

        private void sprDeduction_Change(object sender, ChangeEventArgs e)
        {
            CallDeduction();
        }

        private void txtTotalDeduction_TextChanged(object sender, EventArgs e)
        {
            // The total including txtLTCG112A is rebuilt here too, so total income reflects the
            // current gross figure even if the gross box changed without this sum being refreshed.
            txtGrossTotIncomeIncLTCG112A.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) - Conversion.Val(txtTotalDeduction.Text));
            // Deductions larger than income floor total income at 0. Only after that is the figure
            // passed through TPITRMod1.RoundNumberToNearest10 and Math.Round.
            if (Conversion.Val(txtTotalIncome.Text) < 0d)
            {
                txtTotalIncome.Text = Conversions.ToString(0);
            }

            txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
        }

        private void txtTaxPayableIncome_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        private void txtTaxPayableAfterRebate_TextChanged(object sender, EventArgs e)
        {
            // The rebate may exceed the tax. The after-rebate figure is then forced to 0 before
            // cess is computed from it.
            if (Conversion.Val(txtTaxPayableAfterRebate.Text) < 0d)
            {
                txtTaxPayableAfterRebate.Text = Conversions.ToString(0);
            }

            // Cess is 4% of tax after rebate, rounded. Example: 12345 * 0.04 = 493.8, which rounds
            // to 494.
            txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04));
            // Rows[0] must exist in dtTaxDetails, or the index throws. When the computed cess
            // exceeds the stored EduCess by exactly 1, the stored value is used instead. For
            // example, a computed 494 with a stored 493 shows 493.
            if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1d)
            {
                txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
            }

            // This sum is written here, and again in txtEducationCess_TextChanged, so an edit to
            // either operand refreshes it.
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void txtEducationCess_TextChanged(object sender, EventArgs e)
        {
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void txtInterest234A_TextChanged(object sender, EventArgs e)
        {
            txtTotIntrstPayable.Text = Conversions.ToString(Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTaxPlusSCEduCess_TextChanged(object sender, EventArgs e)
        {
            // Balance payable is tax plus cess less txtRelief89, with no floor at 0.
            txtBalanceTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text));
        }

        private void txtBalanceTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // This handler and txtTotIntrstPayable_TextChanged both compute this sum, so a change
            // to either the balance or the interest refreshes the total.
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        private void txtTotIntrstPayable_TextChanged(object sender, EventArgs e)
        {
            txtTotTxplsIntrst.Text = Conversions.ToString(Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text));
        }

        private void txtTotalTaxPaid_TextChanged(object sender, EventArgs e)
        {
            // Payable and refund are mutually exclusive. Whichever side is larger gets the
            // difference and the other is set to 0. When the two amounts are equal, both are 0.
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                // When blnDoNotRoundChallan is true, the exact difference is shown. Otherwise the
                // difference is passed through TPITRMod1.RoundNumberToNearest10.
                if (blnDoNotRoundChallan)
                {
                    txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text));
                }
                else
                {
                    txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                }
            }
            else
            {
                txtTaxPayable.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
            {
                if (blnDoNotRoundChallan)
                {
                    txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text));
                }
                else
                {
                    txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                }
            }
            else
            {
                txtRefund.Text = Conversions.ToString(0);
            }
        }

        private void txtTotTxplsIntrst_TextChanged(object sender, EventArgs e)
        {
            // This handler does not consult blnDoNotRoundChallan. Both differences always go
            // through TPITRMod1.RoundNumberToNearest10, so the shown amount can differ from
            // txtTotalTaxPaid_TextChanged's, depending on which handler ran last.
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
            }
            else
            {
                txtTaxPayable.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtTotalTaxPaid.Text) > Conversion.Val(txtTotTxplsIntrst.Text))
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
            }
            else
            {
                txtRefund.Text = Conversions.ToString(0);
            }
        }

        private void txtPIncFrmHVehicles_TextChanged(object sender, EventArgs e)
        {
            // The net figure is vehicle income less interest paid, floored at 0 so interest
            // exceeding income gives 0.
            txtTotal44AE.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
            if (Conversion.Val(txtTotal44AE.Text) < 0d)
            {
                txtTotal44AE.Text = Conversions.ToString(0);
            }
        }

        private void sprTaxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtTotAdvTxAmt.Text = "0";

            {
                var withBlock = sprTaxPayment_Sheet1;
                // An empty grid gives -1, so the loop does not run. This loop uses a plain int
                // counter, with none of the short narrowing used by the other grid loops.
                int ubound = checked(withBlock.NonEmptyRowCount - 1);
                for (int w = 0; w <= ubound; w++)
                {
                    txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(withBlock.Cells[w, 4].Value));
                }
            }
        }

        private void sprTaxPayment_EditChange(object sender, EditorNotifyEventArgs e)
        {
            // This repeats the sum from sprTaxPayment_Change over column 4 while a cell is still
            // being edited, so the total follows keystrokes as well as committed changes.
            txtTotAdvTxAmt.Text = "0";

            {
                var withBlock = sprTaxPayment_Sheet1;
                int ubound = checked(withBlock.NonEmptyRowCount - 1);
                for (int w = 0; w <= ubound; w++)
                {
                    txtTotAdvTxAmt.Text = Conversions.ToString(Conversions.ToDouble(txtTotAdvTxAmt.Text) + Conversion.Val(withBlock.Cells[w, 4].Value));
                }
            }
        }

        private void sprTDSOnOthThanSal_Change(object sender, ChangeEventArgs e)
        {
            txtTotAmtClaimed.Text = "0";
            int ubound = Conversions.ToInteger(Operators.SubtractObject(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount, 1));
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[w, 4].Value));
            }

            // The combined TDS figure is salary TDS plus the grid total plus txtTDS26QC. It is
            // refreshed only when this grid changes.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            txtTCSTotAmtClaimed.Text = "0";
            int ubound = Conversions.ToInteger(Operators.SubtractObject(sprTCS_Sheet1.NonEmptyRowCount, 1));
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(sprTCS_Sheet1.Cells[w, 4].Value));
            }

            // The TCS paid box mirrors the grid total as text, without re-parsing.
            txtTCSPaid.Text = txtTCSTotAmtClaimed.Text;
        }

        private void spr80GA_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            // All four totals restart at 0 so that each change sums the grid from scratch instead
            // of adding to the previous totals.
            txtAmtDonationA.Text = "0";
            txtELgAmtDonationA.Text = "0";
            txtCashDonationA.Text = "0";
            txtOthDonationA.Text = "0";
            int ubound = Conversions.ToInteger(Operators.SubtractObject(spr80GA_Sheet1.NonEmptyRowCount, 1));
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                // Columns 7 to 10 feed the cash, other, amount and eligible-amount totals. The
                // cell value is added through late-bound Operators.AddObject rather than being
                // parsed with Val first.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[w, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[w, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[w, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[w, 10].Value));
            }
        }

        private void spr80GB_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            // This mirrors spr80GA_Sheet1_CellChanged for the B grid, using the same column layout
            // (7 to 10) and the same reset to 0 before summing.
            txtAmtDonationB.Text = "0";
            txtELgAmtDonationB.Text = "0";
            txtCashDonationB.Text = "0";
            txtOthDonationB.Text = "0";
            int ubound = Conversions.ToInteger(Operators.SubtractObject(spr80GB_Sheet1.NonEmptyRowCount, 1));
            for (int w = 0; w <= ubound; w = checked((short)unchecked(w + 1)))
            {
                // The cell value is added through Operators.AddObject, so its type decides how the
                // running total parsed by Val is combined with it.
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[w, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[w, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[w, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[w, 10].Value));
            }
        }
    }
}
