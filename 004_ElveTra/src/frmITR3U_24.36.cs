/*
 * Recomputes a chain of amount fields on the form whenever an input box, the return combo box or a
 * payment grid changes. Text is parsed with Conversion.Val, so empty or non-numeric text counts as
 * 0. Handlers call later handlers directly with null arguments, so each result is rebuilt from the
 * fields it depends on. The order runs from the aggregate liability, to the additional liability
 * and net payable, to the tax due after the 140B payments. The grid handlers add a row when the
 * user advances past the end, and record the grid last clicked in TPITRMod1.activeSpread.
 */
#pragma warning disable
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // Aggregate = payable + refund claimed - (payable on last valid return + regular SA +
            // refundable). For example, 5000 + 0 - (3000 + 500 + 0) gives 1500.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));

            // A positive refund claimed puts the result in the not-issued field and zeroes the
            // issued field.
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }
            // This check comes second, so when both refund fields are positive the issued figure
            // wins and the not-issued field is set to 0.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }
        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            // A new row is added only when the user advances forward past the grid's end, so entry
            // can continue on a fresh line. The three Advance handlers below work the same way.
            if (e.AdvanceNext == true)
            {
                sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1;
            }
        }

        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITRUReasons_Sheet1.RowCount = sprITRUReasons_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1;
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1;
            }
        }


        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {

            // Both outputs are cleared before the recomputation, so no stale figure survives if a
            // later step is skipped.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);


            // The 234F amount is subtracted from the sum of both aggregates. If the result is zero
            // or negative, the additional liability is 0.
            double Tax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (Tax > 0)
            {
                // The selected index picks the base rate: 25%, 50%, 60%, or 70% for any other
                // index. Non-blank DIN text raises it by 10 points, or 10 points more than that
                // for index 0, to 35%. For example, Tax 1000 at index 1 gives 500, or 600 with a
                // DIN. Math.Round rounds a midpoint to the nearest even number, so 2.5 becomes 2.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.25d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.35d));
                    }
                }

                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.5d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.6d));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {

                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.6d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.7d));
                    }
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.7d));
                    if (Strings.Trim(txtDINNo.Text) != "")
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(Tax * 0.8d));
                    }
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // Net payable must be rebuilt first, because the tax-due calculation reads it.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }
        private void txtDINNo_TextChanged(object sender, EventArgs e)
        {
            // Any change to the DIN text re-runs the full rate selection.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable minus the 140B tax, clamped at zero. For example, 800 - 1000
            // gives -200, which is stored as 0.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }

        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is the sum of both aggregate fields plus the additional liability.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));

        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The comparison is binary, so only the exact text "Yes" takes this branch. Any other
            // value zeroes the last-valid-return income.
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                txtITRUTotHead_TextChanged(null, null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }
            // These copies take the current total income, tax payable and refund from other fields
            // on the form.
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;

        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            // Last-valid-return income is the Part B total minus the total under the heads.
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            // The total is reset and then summed from column 3 over the first NonEmptyRowCount
            // rows, so a cleared grid yields 0.
            txtITRU140B.Text = Conversions.ToString(0);
            short i = 0;
            while (i <= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
            {
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));
                // The short counter is incremented in a checked block, so going past 32767 rows
                // throws OverflowException instead of wrapping.
                checked { i = (short)((int)i + 1); }
            }
        }

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            // This is the same column-3 summation for the second payment grid, and its result goes
            // into the second 140B field.
            txtITRU140B2.Text = Conversions.ToString(0);
            short i = 0;
            while (i <= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value)));
                checked { i = (short)((int)i + 1); }
            }
        }

        private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
        {
            // Each MouseDown handler stores the clicked grid in a shared field that other code can
            // read.
            TPITRMod1.activeSpread = sprITRUReasons;
        }

        private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReturn;
        }

        private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }
        private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }


        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            // The acknowledgement number and date are mirrored into the receipt number and return
            // date fields.
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

    }
}
