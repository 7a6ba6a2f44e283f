using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void sprOSSI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSSI);
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTISI_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOSPTISI);
        }

        private void sprOSPTISI_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOSPTISI);
        }

        private void sprOSPTISI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTISI;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG(
                    "Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select manually?") ==
                DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }

        private void spr80U_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80U_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void Label280_Click(object sender, EventArgs e)
        {
        }

        private void sprDeduct7_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprDeduct7_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void sprHPInterest_Change(object sender, ChangeEventArgs e)
        {
            txttotHPInt.Text = "";
            var loopTo = checked((short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[intRow, 7]
                            .Value)));
        }

        private void sprHRACalculation_Change(object sender, ChangeEventArgs e)
        {
            double dblSlab;
            dblSlab = 0;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
                dblSlab = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1);
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)) - dblSlab;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5));
            else
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4));
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
        }

        private double GetMinimum(double a, double b, double c)
        {
            double dblMin = a;
            if (b < dblMin)
                dblMin = b;
            if (c < dblMin)
                dblMin = c;
            return dblMin;
        }

        private void sprInt80EEB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprInt80EEB_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void sprInt80EEA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprInt80EEA_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void sprInt80EE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprInt80EE_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void sprInt80E_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprInt80E_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void sprInt80E_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }


        private void sprInt80E_Change(object sender, ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            var loopTo = checked((short)(sprInt80E_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[intRow, 6].Value)));
        }

        private void sprInt80EE_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            var loopTo = checked((short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[intRow, 6].Value)));
        }

        private void spr80CDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80CDetails_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void spr80CDetails_Change(object sender, ChangeEventArgs e)
        {
            txtTot80C.Text = "";
            var loopTo = checked((short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[intRow, 0].Value)));
        }

        private void spr80CDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        private void sprInt80EEA_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            var loopTo = checked((short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[intRow, 6].Value)));
        }

        private void sprInt80EEB_Change(object sender, ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            var loopTo = checked((short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[intRow, 6].Value)));
        }

        private void spr80DHealthIns1a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80DHealthIns1a_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void spr80DHealthIns1b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80DHealthIns1b_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void spr80DHealthIns2a_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80DHealthIns2a_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void spr80DHealthIns2b_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80DHealthIns2b_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }
        }

        private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        private void spr80DHealthIns1a_Change(object sender, ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            var loopTo = checked((short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1a_Sheet1.Cells[intRow, 2].Value)));
        }

        private void spr80DHealthIns2a_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            var loopTo = checked((short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2a_Sheet1.Cells[intRow, 2].Value)));
        }

        private void spr80DHealthIns1b_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            var loopTo = checked((short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns1b_Sheet1.Cells[intRow, 2].Value)));
        }

        private void spr80DHealthIns2b_Change(object sender, ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            var loopTo = checked((short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
            for (var intRow = 0; intRow <= loopTo; intRow += 1)
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DHealthIns2b_Sheet1.Cells[intRow, 2].Value)));
        }

        private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
        {
            txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
        }

        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
        {
            if (ChkMaxMin.Checked == true)
            {
                TPITRMod1.MaximiseSpread(sprLTCGLand);
            }
            else
            {
                TPITRMod1.MinimisedSprad(sprLTCGLand);
            }
        }

        private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
            sprSetoffBfLosses_Change(null, null);
        }

        private void sprCGDeduction54_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprCGDeduction54);
        }

        private void sprCGDeduction54_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprCGDeduction54);
        }

        private void LinkLabel2_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            sprCGSetOffLOsses_Change(null, null);
        }

        private void btnRecal87A_Click(object sender, EventArgs e)
        {
            if ((!blnRecalculate87ARebate) & (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) == 0) & (Conversion.Val(txtRebate87A.Text) > 0d))
            {
                double a100AmtDue = 0d;
                if (Conversion.Val(txtAggregateIncome.Text) > 0d & Conversion.Val(txtNormalRateTax.Text) > 0d & Conversion.Val(txtAggregateIncome.Text) > 700000d & Conversion.Val(txtAggregateIncome.Text) <= 727778d)
                {
                    a100AmtDue = Conversion.Val(txtAggregateIncome.Text) - 700000d;
                    txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) - a100AmtDue);
                    if (Conversion.Val(txtRebate.Text) > 0d)
                        txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtRebate87A.Text) - Conversion.Val(txtRebate.Text));
                    if (Conversion.Val(txtRebate87A.Text) < 0d)
                        txtRebate87A.Text = Conversions.ToString(0);
                    blnRecalculate87ARebate = true;
                }
            }
        }

        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                cboSubResident.Text = "";
                cboSubResident.Enabled = false;
            }
            else
            {
                cboSubResident.Enabled = true;
            }
        }

        private void lblITR2_Click(object sender, EventArgs e)
        {
        }

        private void txtITRUSal_TextChanged(object sender, EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }

        private void txtITRUAmtPayable_TextChanged(object sender, EventArgs e)
        {
            txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
            if (Conversion.Val(txtITRURefundClaimed.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundClaimed.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
            }

            if (Conversion.Val(txtITRURefundIssue.Text) > 0d)
            {
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(txtITRUAmtPayable.Text) + Conversion.Val(txtITRURefundIssue.Text) - (Conversion.Val(txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(txtITRURegularSA.Text) + Conversion.Val(txtITRUAmtRefundable.Text)));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
            }
        }

        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double dblDueAfterDeduction = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (dblDueAfterDeduction > 0d)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblDueAfterDeduction * 0.25d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblDueAfterDeduction * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblDueAfterDeduction * 0.6d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(dblDueAfterDeduction * 0.7d));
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

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1));
            for (short intRow = 0; intRow <= loopTo; intRow = checked((short)unchecked(intRow + 1)))
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[intRow, 3].Value)));
        }

        private void sprReturn_Advance(object sender, AdvanceEventArgs e)
        {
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

        private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1));
            for (short intRow = 0; intRow <= loopTo; intRow = checked((short)unchecked(intRow + 1)))
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[intRow, 3].Value)));
        }

        private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReasons;
        }

        private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReturn;
        }
    }
}
