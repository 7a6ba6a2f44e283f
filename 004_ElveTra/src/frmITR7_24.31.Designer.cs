namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR7_24 : Form
    {
        private void sprSchjA2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtA2TotOpeningBlc.Text = Conversions.ToString(0);
            txtA2TotLoanBorrow.Text = Conversions.ToString(0);
            txtA2TotAppliedPY.Text = Conversions.ToString(0);
            txtA2TotRepayment.Text = Conversions.ToString(0);
            txtA2TotClosingBlc.Text = Conversions.ToString(0);
            txtA2TotInvestment_11_5.Text = Conversions.ToString(0);
            var loopTo = Conversions.ToShort(sprSchjA2_Sheet1.NonEmptyRowCount - 1);
            for (short r = 0; r <= loopTo; r = checked((short)(r + 1)))
            {
                if ((Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 5].Value))) < 0)
                    sprSchjA2_Sheet1.Cells[r, 6].Value = 0;
                else
                    sprSchjA2_Sheet1.Cells[r, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 0].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 5].Value));
                txtA2TotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotOpeningBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 0].Value)));
                txtA2TotLoanBorrow.Text = Conversions.ToString(Conversion.Val(txtA2TotLoanBorrow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 1].Value)));
                txtA2TotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtA2TotAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 2].Value)));
                txtA2TotRepayment.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 3].Value)));
                txtA2TotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtA2TotClosingBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 5].Value)));
                txtA2TotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtA2TotInvestment_11_5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchjA2_Sheet1.Cells[r, 6].Value)));
            }
            txtRepaymentOfLoan.Text = Conversions.ToString(Conversion.Val(txtA2TotRepayment.Text));
        }

        private void txtCorpusDonationUS80G_TextChanged(object sender, EventArgs e)
        {
            txtVoluntryCorpus.Text = Conversions.ToString(Conversion.Val(txtCorpusDonationUS80G.Text) + Conversion.Val(txtCorpusOtherThan80G.Text));
        }

        private void txtT2STCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtT2STCG.Text = Conversions.ToString(Conversion.Val(txtT2STCG15Per.Text) + Conversion.Val(txtT2STCG30Per.Text) + Conversion.Val(txtT2STCGDTAA.Text) + Conversion.Val(txtT2STCGApp.Text));
            if (Conversion.Val(txtT2STCG.Text) < 0)
                txtT2STCG.Text = Conversions.ToString(0);
        }

        private void txtTISTCG30Per_TextChanged(object sender, EventArgs e)
        {
            txtShortTerm.Text = Conversions.ToString(Conversion.Val(txtTISTCG15Per.Text) + Conversion.Val(txtTISTCG30Per.Text) + Conversion.Val(txtTISTCGDTAA.Text) + Conversion.Val(txtTISTCGApp.Text));
            if (Conversion.Val(txtShortTerm.Text) < 0)
                txtShortTerm.Text = Conversions.ToString(0);
        }

        private void txtTILTCG10Per_TextChanged(object sender, EventArgs e)
        {
            txtLongTerm.Text = Conversions.ToString(Conversion.Val(txtTILTCG10Per.Text) + Conversion.Val(txtTILTCG20Per.Text) + Conversion.Val(txtTILTCGDTAA.Text));
            if (Conversion.Val(txtLongTerm.Text) < 0)
                txtLongTerm.Text = Conversions.ToString(0);
        }

        private void txtT2LTCGDTAA_TextChanged(object sender, EventArgs e)
        {
            txtT2LTCG.Text = Conversions.ToString(Conversion.Val(txtT2LTCG10Per.Text) + Conversion.Val(txtT2LTCG20Per.Text) + Conversion.Val(txtT2LTCGDTAA.Text));
            if (Conversion.Val(txtT2LTCG.Text) < 0)
                txtT2LTCG.Text = Conversions.ToString(0);
        }

        private void txtT2STCG_TextChanged(object sender, EventArgs e)
        {
            txtT2CG.Text = Conversions.ToString(Conversion.Val(txtT2STCG.Text) + Conversion.Val(txtT2LTCG.Text));
            if (Conversion.Val(txtT2CG.Text) < 0)
                txtT2CG.Text = Conversions.ToString(0);
        }

        private void txtBt2IncomeFromHP_TextChanged(object sender, EventArgs e)
        {
            txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(Conversion.Val(txtBt2IncomeFromHP.Text) + Conversion.Val(txtt2ProfBusGain.Text) + Conversion.Val(txtPartB2CGe.Text) + Conversion.Val(txtT2OS.Text));
        }

        private void txtt2TotIncNotPart7And11Abv_TextChanged(object sender, EventArgs e)
        {
            txtt2GrossIncome.Text = Conversions.ToString(Conversion.Val(txtt2VoluntaryContributions.Text) + Conversion.Val(txtt2TotIncNotPart7And11Abv.Text) - Conversion.Val(txtIncChrgbleUS13A.Text) - Conversion.Val(txtIncChrgbleUS13B.Text) + Conversion.Val(txtIncChagbleUS113.Text));
        }

        private void txtt2GrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtt2GrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossIncome.Text) - Conversion.Val(txtt2CurrentYearLoss.Text));
        }

        private void txtt2GrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 250000d)
            {
                txtt2AggregateIncome.Text = Conversions.ToString(Conversion.Val(txtt2GrossTotalIncome.Text) - Conversion.Val(txtt2IncChargeableTaxSplRates.Text) + Conversion.Val(txtNetAgriculturalIncome.Text));
            }
            else
            {
                txtt2AggregateIncome.Text = Conversions.ToString(0);
            }
        }

        private void sprschJB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double val1_double;
            double val2_double;
            double val3_double;
            txtSchJBTot.Text = Conversions.ToString(0);
            val1_double = 0;
            val2_double = 0;
            val3_double = 0;
            var loopTo = Conversions.ToShort(sprschJB_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i = checked((short)(i + 1)))
            {
                txtSchJBTot.Text = Conversions.ToString(Conversion.Val(txtSchJBTot.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[i, 3].Value)));
                if (Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[i, 0].Value, "(CO80G)", false))
                {
                    val1_double = val1_double + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[i, 3].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprschJB_Sheet1.Cells[i, 0].Value, "(COOT)", false))
                {
                    val2_double = val2_double + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[i, 3].Value));
                }
                else
                {
                    val3_double = val3_double + Conversion.Val(RuntimeHelpers.GetObjectValue(sprschJB_Sheet1.Cells[i, 3].Value));
                }
            }

        }

        private void txtTotInvestment_11_5_Other_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
