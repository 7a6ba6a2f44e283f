using System;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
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
                txtTaxPayable.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)));
                txtRefund.Text = Conversions.ToString(0);
            }
            else
            {
                txtRefund.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)));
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
            if (Conversion.Val(txtEducationCess.Text) - Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()) == 1)
                txtEducationCess.Text = Conversions.ToString(Conversion.Val(dtTaxDetails.Rows[0]["EduCess"].ToString()));
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void txtEducationCess_TextChanged(object sender, EventArgs e)
        {
            txtTaxPlusSCEduCess.Text = Conversions.ToString(Conversion.Val(txtTaxPayableAfterRebate.Text) + Conversion.Val(txtEducationCess.Text));
        }

        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.RowCount, 1);
            }
        }

        private void sprDeduction_Change(object sender, ChangeEventArgs e)
        {
            CallDeduction();
        }

        private void txtSalIncome_TextChanged(object sender, EventArgs e)
        {
            if (cboNewTaxRegime.Text == "Yes" && Conversion.Val(txtHouseIncome.Text) < 0)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtOtherIncome.Text));
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text));
            }
        }

        private void sprTxPayment_Change(object sender, ChangeEventArgs e)
        {
            txtTotAdvTxAmt.Text = Conversions.ToString(0);
            short i;
            var loopTo = (short)(sprTxPayment_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
                txtTotAdvTxAmt.Text = Conversions.ToString(Conversion.Val(txtTotAdvTxAmt.Text) + Conversion.Val(sprTxPayment_Sheet1.Cells[i, 4].Value));
        }

        private void sprTDS16AB_Change(object sender, ChangeEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            short i;
            var loopTo = (short)(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
                txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(sprTDS16AB_Sheet1.Cells[i, 3].Value));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            txtTotTaxDctdOthThanSal.Text = Conversions.ToString(0);
            txtTotAmtClaimed.Text = Conversions.ToString(0);
            int i;
            var loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
            {
                txtTotTaxDctdOthThanSal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxDctdOthThanSal.Text), sprTDS16A_Sheet1.Cells[i, 4].Value));
                txtTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 5].Value));
            }

            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }
    }
}
