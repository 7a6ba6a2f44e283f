using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {

        internal virtual SheetView sprITRUTxPayment2_Sheet1 { get; set; }

        internal virtual TextBox txtITRU140B2 { get; set; }

        internal virtual SheetView sprITRUTxPayment_Sheet1 { get; set; }

        internal virtual TextBox txtITRUTaxDue { get; set; }


        internal virtual TextBox txtITRUNetAmtPayable { get; set; }

        internal virtual TextBox txtITRUtotInconLastValidRet { get; set; }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0d);
            }

            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0d);
            }
        }

        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUReturn_Sheet1.RowCount = checked(sprITRUReturn_Sheet1.RowCount + 1);
        }

        private void sprReasons_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
        }

        private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
        }

        private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double A = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (A > 0d)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.25d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.6d));
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.7d));
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                txtITRUTotHead_TextChanged(null,null);
            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }

            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }
        
        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            short i = 0;
            var loopTo = checked((short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));
        }

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            short i = 0;
            var loopTo = checked((short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value)));
        }

        private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
        {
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
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }
    }
}
