/*
 * Event handlers on the return form that keep dependent boxes and grids in step. Most handlers
 * read text or cells with Conversion.Val, add or subtract them, and write the result back as text
 * into another box. Some handlers call others directly with null arguments to chain a
 * recalculation. For example, the aggregate-liability handler computes the additional liability
 * and then refreshes the net payable before the tax due, which is derived from it. Grid MouseDown
 * handlers record the last clicked grid in the shared TPITRMod1.activeSpread, and Advance handlers
 * add a row when the grid advances forward.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        private void cbo115BA_SelectedIndexChanged(object sender, EventArgs e)
        {
            // InStr returns a 1-based position, so a result above 0 means "115" occurs anywhere in
            // the text, as in "115BAC". The non-short-circuit | evaluates both tests.
            if (Strings.InStr(cbo115BA.Text, "115", CompareMethod.Binary) > 0 | Strings.InStr(cboSectionCurrAY.Text, "115", CompareMethod.Binary) > 0)
            {
                // A "115" choice clears the turnover and the current-year section fields and
                // unlocks the 115BA detail inputs.
                cboTurnOver.Text = "";

                grb115BA.Enabled = false;
                cboSection115CurrAY.Text = "";
                cboSectionCurrAY.Text = "";
                txtSection115CurrAYRecNo.Text = "";
                mskSection115CurrAYDate.Text = "";

                cboSection115BAnoAY.Enabled = true;
                txtReceiptNo115BA.Enabled = true;
                msk115BAFormFiledDate.Enabled = true;

                // The group is enabled again only if both boxes now read empty. cboSectionCurrAY
                // was just set to empty, so this mostly depends on cbo115BA being blank.
                if (Operators.CompareString(cbo115BA.Text, "", false) == 0 & Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0)
                {
                    grb115BA.Enabled = true;
                }
            }
            else
            {
                // When neither box mentions "115", the group stays editable and the 115BA detail
                // inputs are locked.
                grb115BA.Enabled = true;
                cboSection115BAnoAY.Enabled = false;
                txtReceiptNo115BA.Enabled = false;
                msk115BAFormFiledDate.Enabled = false;
            }
        }

        /// <summary>
        /// The same copy runs whether the box was checked or unchecked. Each value in column 4 of
        /// the OI sheet goes into column 5 of a fixed row of the BP schedule, with row indices
        /// counted from zero.
        /// </summary>
        private void chkOI_CheckedChanged(object sender, EventArgs e)
        {
            // SchBP_5A 
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value);

            // SchBP_5B				        
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);

            // SchBP_5C				
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);

            // SchBP_5D 
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value);

            // SchBP_5E
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value);

            // SchBP_6A
            sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);

            // SchBP_6B
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value);
        }

        private void sprBBS_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as the active one in shared module state that other code reads.
            TPITRMod1.activeSpread = sprBBS;
        }

        private void sprBBSDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBBSDetail;
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // Val reads only the leading number, so "1,000" gives 1 and "" gives 0. Dividends of
            // 300 plus 200 therefore show "500".
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            // Adds the five income-head boxes; this recalculates only when this handler runs.
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            // Payable plus refund claimed, minus the last valid payable, the regular
            // self-assessment and the refundable amount. For example, 1000 + 200 - (300 + 100 + 0)
            // gives 800.
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));

            if (Conversion.Val(txtITRURefundClaimed.Text) > 0.0)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            // This branch is tested after the claimed-refund case. When both amounts are positive,
            // it runs last, so only the issued-refund aggregate stays non-zero.
            if (Conversion.Val(txtITRURefundIssue.Text) > 0.0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // The checked addition throws OverflowException instead of wrapping if the row
                // count is at int.MaxValue.
                sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
            }
        }

        private void sprReasons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
            }
        }

        private void sprITRUTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
            }
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs start at zero so that a non-positive base leaves no stale amount.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);

            // The base is both aggregate liabilities minus the 234F amount.
            double tax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);

            // ADDITIONAL TAX: [(X)+(XI)-(XVII)]

            if (tax > 0.0)
            {
                // The rate depends on the selected return option: index 0 gives 25%, 1 gives 50%
                // and 2 gives 60%. Any other index, including -1 for no selection, gives 70%. A
                // non-blank DIN adds ten points. For example, a base of 10000 at index 1 gives
                // 5000, or 6000 with a DIN. Math.Round rounds halves to even, so 2.5 becomes 2.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.25));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.35));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.5));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.6));
                    }
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.6));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.7));
                    }
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.7));
                    if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)                        //DIN FIELD UPDATION
                    {
                        txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(tax * 0.8));
                    }
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // The order matters: net payable must be refreshed before tax due subtracts the 140B
            // amount from it.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtDINNo_TextChanged(object sender, EventArgs e)
        {
            // The DIN affects the rate, so the whole additional-liability calculation is rerun.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            // The text is normalised through Val, so "1,500" becomes "1".
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable minus the 140B payment, floored at zero. For example, 6000 -
            // 7000 gives 0, not -1000.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));

            if (Conversion.Val(txtITRUTaxDue.Text) < 0.0)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Net payable is both aggregate liabilities plus the additional liability just computed.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            //NET AMT PAYBALE
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The comparison is binary and case-sensitive, so only the exact text "Yes" matches.
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                // This uses txtITRUTotIncPartBTI as it stands before the copy from
                // txtBalanceTotalIncome below.
                txtITRUTotHead_TextChanged(null, null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }

            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            // These amounts are copied as raw text, not normalised through Val.
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void sprITRUTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;

            // The total is reset, then column 3 of rows 0 through NonEmptyRowCount-1 is
            // accumulated. For example, rows of 500 and 250 give "750". The short index limits how
            // many rows can be counted.
            txtITRU140B.Text = Conversions.ToString(0);

            for (i = 0; i <= (short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
            }
        }

        private void sprITRUTxPayment2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;

            // This works like the first payment grid but totals into txtITRU140B2.
            txtITRU140B2.Text = Conversions.ToString(0);

            for (i = 0; i <= (short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
            }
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
            // Part B total income minus the heads total. For example, 900000 - 750000 gives
            // 150000.
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the acknowledgement number and date into the receipt fields.
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }
    }
}
