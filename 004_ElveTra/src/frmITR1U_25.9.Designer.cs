using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtTCSPaid.Text));
        }

        private void txtTotalTaxPaid_TextChanged_1(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
            {
                if (blnDoNotRoundChallan)
                {
                    txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text));
                }
                else
                {
                    txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                }
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                if (blnDoNotRoundChallan)
                {
                    txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text));
                }
                else
                {
                    txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
                }
                txtTaxPayable.Text = Conversions.ToString(0);
            }
        }

        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        private void txtTaxPayableAfterRebate_TextChanged(object sender, EventArgs e)
        {
            txtEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text) * 0.04));
            if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1d)
            {
                txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
            }
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void txtEducationCess_TextChanged(object sender, EventArgs e)
        {
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1);
            }
        }

        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CallDeduction();
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0 & Conversion.Val(txtHouseIncome.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncome.Text));
                txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text));
                txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
            }
        }

        private void sprTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotAdvTxAmt.Text = Conversions.ToString(0);
            short tmpTxAmt = unchecked((short)(checked((short)(sprTxPayment_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTotAdvTxAmt.Text = Conversions.ToString(Conversion.Val(txtTotAdvTxAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTxPayment_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void sprTDS16AB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short tmpTxAmt = unchecked((short)(checked((short)(sprTDS16AB_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 3].Value)));
            }
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double salaryPercent = 0d;
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
            {
                salaryPercent = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1d);
            }
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)) - salaryPercent;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            }
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5d));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4d));
            }
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
        }

        private double GetMinimum(double d1, double d2, double d3)
        {
            double functionReturnValue = d1;
            if (d2 < functionReturnValue)
            {
                functionReturnValue = d2;
            }
            if (d3 < functionReturnValue)
            {
                functionReturnValue = d3;
            }
            return functionReturnValue;
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxDctdOthThanSal.Text = Conversions.ToString(0);
            txtTotAmtClaimed.Text = Conversions.ToString(0);
            int tmpTxAmt = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked(i + 1))
            {
                txtTotTaxDctdOthThanSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDctdOthThanSal.Text), RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value)));
                txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)));
            }
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txttotHPInt.Text = "";
            short tmpTxAmt = unchecked((short)(checked((short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 6].Value)));
            }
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

        private void sprReturn_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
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
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double taxableIncome = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (taxableIncome > 0d)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(taxableIncome * 0.25d, 0, MidpointRounding.AwayFromZero));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(taxableIncome * 0.5d, 0, MidpointRounding.AwayFromZero));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(taxableIncome * 0.6d, 0, MidpointRounding.AwayFromZero));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(taxableIncome * 0.7d, 0, MidpointRounding.AwayFromZero));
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
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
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
            txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtTotalIncome.Text));
            txtITRUAmtPayable.Text = txtTaxPayable.Text;
            txtITRUAmtRefundable.Text = txtRefund.Text;
        }

        private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
        {
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
        }

        private void sprITRUTxPayment_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtITRU140B.Text = Conversions.ToString(0);
            short tmpTxAmt = unchecked((short)(checked((short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value)));
            }
        }

        private void sprITRUTxPayment2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtITRU140B2.Text = Conversions.ToString(0);
            short tmpTxAmt = unchecked((short)(checked((short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value)));
            }
        }

        private void sprITRUReasons_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReasons;
        }

        private void sprITRUReturn_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUReturn;
        }

        private void sprITRUTxPayment_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment;
        }

        private void sprITRUTxPayment2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRUTxPayment2;
        }

        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView1;
                sheetView1 = sprHPInterest_Sheet1;
                sheetView1.RowCount = checked(sheetView1.RowCount + 1);
            }
        }

        private void sprHPInterest_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        private void sprInt80EEB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView1;
                sheetView1 = sprInt80EEB_Sheet1;
                sheetView1.RowCount = checked(sheetView1.RowCount + 1);
            }
        }

        private void sprInt80EEA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView1;
                sheetView1 = sprInt80EEA_Sheet1;
                sheetView1.RowCount = checked(sheetView1.RowCount + 1);
            }
        }

        private void sprInt80EE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView1;
                sheetView1 = sprInt80EE_Sheet1;
                sheetView1.RowCount = checked(sheetView1.RowCount + 1);
            }
        }

        private void sprInt80E_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView1;
                sheetView1 = sprInt80E_Sheet1;
                sheetView1.RowCount = checked(sheetView1.RowCount + 1);
            }
        }

        private void sprInt80E_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80E;
        }

        private void sprInt80EE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EE;
        }

        private void sprInt80EEA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEA;
        }

        private void sprInt80EEB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprInt80EEB;
        }

        private void sprInt80E_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80E.Text = "";
            short tmpTxAmt = unchecked((short)(checked((short)(sprInt80E_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTot80E.Text = Conversions.ToString(Conversion.Val(txtTot80E.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[i, 6].Value)));
            }
        }

        private void sprInt80EE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EE.Text = "";
            short tmpTxAmt = unchecked((short)(checked((short)(sprInt80EE_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTot80EE.Text = Conversions.ToString(Conversion.Val(txtTot80EE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[i, 6].Value)));
            }
        }

        private void sprInt80EEA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEA.Text = "";
            short tmpTxAmt = unchecked((short)(checked((short)(sprInt80EEA_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTot80EEA.Text = Conversions.ToString(Conversion.Val(txtTot80EEA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
            }
        }

        private void sprInt80EEB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80EEB.Text = "";
            short tmpTxAmt = unchecked((short)(checked((short)(sprInt80EEB_Sheet1.NonEmptyRowCount - 1))));
            for (short i = 0, loopTo = tmpTxAmt; i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txtTot80EEB.Text = Conversions.ToString(Conversion.Val(txtTot80EEB.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
            }
        }
    }
}
