using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private void txtHousePropIncome_TextChanged(object sender, System.EventArgs e)
        {
            if ((Conversion.Val(txtExmpIncomeUS1021.Text) > 0d) | (Conversion.Val(txtExmptIncomeUS1023C.Text) > 0d))
            {
                txtBt2IncomeFromHP.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }
            else if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                txtPartB37i.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }
            else
            {
                txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }

            if (Conversion.Val(txtHousePropIncome.Text) >= 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtHousePropIncome.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(-Conversion.Val(txtHousePropIncome.Text));
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
            }

            Applicability_PartBTIB1();
        }

        private void txtShortTerm_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtShortTerm.Text) >= 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtShortTerm.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }

            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        private void txtLongTerm_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtLongTerm.Text) >= 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(txtLongTerm.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = 0;
            }

            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtCurrentYearLoss.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value)));
            Applicability_PartBTIB1();
        }

        private void txtNormalRateTax_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtSplRateTax_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnAnonymousDonations_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnMaxMarginalRate_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtRebate_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0d)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 10000000d)
            {
                txtSurcharge.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTaxPayableOnTotalIncome.Text) * 0.075d));
            }
            else
            {
                txtSurcharge.Text = "0";
            }

            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04d));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtSurcharge_TextChanged(object sender, System.EventArgs e)
        {
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04d));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, System.EventArgs e)
        {
            txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, System.EventArgs e)
        {
            txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
        }

        private void txtRelief90_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtRelief91_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtInt234A_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text) + Conversion.Val(txtInt234I.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtAggregateLiability_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
                txtRefund.Text = "0";
            }
            else
            {
                txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
                txtTaxPayable.Text = "0";
            }
        }

        private void sprSchKPartB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchKPartB_Sheet1.RowCount += 1;
            }
        }

        private void sprSchKPartB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotOpeningBlc.Text = Conversions.ToString(0);
            txtTotReceivedCorpus.Text = Conversions.ToString(0);
            txtTotAppliedPY.Text = Conversions.ToString(0);
            txtTotAmtDepositedBack.Text = Conversions.ToString(0);
            txtTotAmtDepositedBack2.Text = Conversions.ToString(0);
            txtTotClosingBlc.Text = Conversions.ToString(0);
            txtTotInvestment_11_5.Text = Conversions.ToString(0);
            txtAmtTaxed.Text = Conversions.ToString(0);
            txtTotInvestment_11_5_Other.Text = Conversions.ToString(0);

            double m1 = 0d;
            double m2 = 0d;
            double m3 = 0d;

            int loopTo = (short)(sprSchKPartB_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 3].Value)) < 0d)
                {
                    sprSchKPartB_Sheet1.Cells[i, 7].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[i, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 3].Value));
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 9].Value)) < 0d)
                {
                    sprSchKPartB_Sheet1.Cells[i, 10].Value = 0;
                }
                else
                {
                    sprSchKPartB_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 9].Value));
                }

                txtTotOpeningBlc.Text = Conversions.ToString(Conversion.Val(txtTotOpeningBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 1].Value)));
                txtTotReceivedCorpus.Text = Conversions.ToString(Conversion.Val(txtTotReceivedCorpus.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 2].Value)));
                txtTotAppliedPY.Text = Conversions.ToString(Conversion.Val(txtTotAppliedPY.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 3].Value)));
                txtTotAmtDepositedBack.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 4].Value)));
                txtTotAmtDepositedBack2.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 5].Value)));
                txtTotClosingBlc.Text = Conversions.ToString(Conversion.Val(txtTotClosingBlc.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value)));
                txtTotInvestment_11_5.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 8].Value)));
                txtAmtTaxed.Text = Conversions.ToString(Conversion.Val(txtAmtTaxed.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 9].Value)));
                txtTotInvestment_11_5_Other.Text = Conversions.ToString(Conversion.Val(txtTotInvestment_11_5_Other.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 10].Value)));

                if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[i, 0].Value, "80G2B", false))
                {
                    m1 = m1 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[i, 0].Value, "OTIA", false))
                {
                    m3 = m3 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprSchKPartB_Sheet1.Cells[i, 0].Value, "OTHER", false))
                {
                    m2 = m2 + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartB_Sheet1.Cells[i, 7].Value));
                }
            }

            txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(Conversion.Val(txtTotAmtDepositedBack.Text));
            SprScheduleR_Sheet1.Cells[0, 1].Value = m1;
            SprScheduleR_Sheet1.Cells[0, 2].Value = m3;
            SprScheduleR_Sheet1.Cells[0, 3].Value = m2;
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 1].Value);
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 2].Value);
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = RuntimeHelpers.GetObjectValue(SprScheduleR_Sheet1.Cells[5, 3].Value);
        }

        private void txtRefund_TextChanged(object sender, System.EventArgs e)
        {
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }
    }
}
