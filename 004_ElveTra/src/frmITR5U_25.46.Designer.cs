using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		#region Internal Methods

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if(Conversion.Val(txtITRURefundClaimed.Text) > 0.0)
            {                
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }
            if (Conversion.Val(txtITRURefundIssue.Text) > 0.0)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }

        }

        private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if(e.AdvanceNext == true)
            {
                sprITRUReturn_Sheet1.RowCount += 1; 
            }
        }

        private void sprReasons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITRUReasons_Sheet1.RowCount += 1;
            }
        }

        private void sprITRUTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITRUTxPayment_Sheet1.RowCount += 1;
            }
        }

        private void sprITRUTxPayment2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if(e.AdvanceNext == true)
            {
                sprITRUTxPayment2_Sheet1.RowCount += 1;
            }
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double baseTax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (baseTax > 0.0)
            {
                if(cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.25));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.5));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.6));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.7));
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
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtITRU140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text) - Conversion.Val(this.txtITRUTax140B.Text));
            if (Conversion.Val(this.txtITRUTaxDue.Text) < 0.0)
            {
                this.txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
            {
                txtITRUTotHead_TextChanged(null, null);

            }
            else
            {
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
            }
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void sprITRUTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            short lastRow = (short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
            short row = 0;
            while (row <= lastRow)
            {
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[(int)row, 3].Value)));
                row = (short)unchecked(row + 1);
            }
        }

        private void sprITRUTxPayment2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            short lastRow = (short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
            short row = 0;
            while (row <= lastRow)
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[(int)row, 3].Value)));
                row = (short)unchecked(row + 1);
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
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private void Label282_Click(object sender, EventArgs e)
        {

        }

        private void sprOtherExemptDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0.0, 0, Conversion.Val(txtNetAgriIncome.Text)));
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
        }

        private void txtExpenditureIncome_TextChanged(object sender, EventArgs e)
        {
            txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(this.txtUnabsorbedAgriIncome.Text) + Conversion.Val(this.txtNetAgriIncRelateToRule7.Text));
            if (Conversion.Val(this.txtNetAgriIncome.Text) < 0.0)
            {
                this.txtNetAgriIncome.Text = Conversions.ToString(0);
            }
        }

        private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView rowCount = sprSchIFPartenerDetail_Sheet1;
                rowCount.RowCount += 1;
            }
        }

        private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView rowCount = sprEIagri_Sheet1;
                rowCount.RowCount += 1;
            }
        }

        private void sprCGDeduction54GAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView rowCount = sprCGDeduction54GA_Sheet1;
                rowCount.RowCount += 1;
            }
        }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string tms = "";
            if (this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                tms = this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                this.sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(tms, "-", -1, CompareMethod.Binary)[0]);
                this.sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(tms, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            short lastRow = (short)(sprDeduct9_Sheet1.NonEmptyRowCount - 1);
            short row = 0;
            while (row <= lastRow)
            {
                sprDeduct9_Sheet1.Cells[(int)row, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 8].Value))));
                if (Operators.CompareString(sprDeduct9_Sheet1.Cells[(int)row, 6].Text, "Yes", false) == 0)
                {
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 0].Value)));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprDeduct9_Sheet1.Cells[(int)row, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprDeduct9_Sheet1.Cells[(int)row, 9].Value, 0, false))))
                {
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[(int)row, 0].Value)));
                }
                row = (short)unchecked(row + 1);
            }
        }

        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            short lastRow = (short)(sprSTCG4_Sheet1.NonEmptyRowCount - 1);
            short row = 0;
            while (row <= lastRow)
            {
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[(int)row, 0].Value)));
                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[(int)row, 6].Text, "Yes", false) == 0)
                {
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[(int)row, 0].Value)));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[(int)row, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[(int)row, 9].Value, 0, false))))
                {
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[(int)row, 0].Value)));
                }
                row = (short)unchecked(row + 1);
            }
        }

        private void txtTotal10AA_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = txtTotal10AA.Text;
        }

        #endregion

    }
}
