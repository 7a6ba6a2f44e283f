using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : global::System.Windows.Forms.Form
    {
        private void sprTDS16A_EditChange(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        private void txtHousePropIncome_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0.0)
            {
                txtBt2IncomeFromHP.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }
            else if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                txtPartB37i.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }
            else
            {
                txtHPIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(txtHousePropIncome.Text)));
            }

            if (Conversion.Val(txtHousePropIncome.Text) >= 0.0)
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

        private void txtShortTerm_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtShortTerm.Text) >= 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtShortTerm.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }
            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0.0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        private void txtLongTerm_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtLongTerm.Text) >= 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(txtLongTerm.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = 0;
            }
            txtTotalCapGain.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text) < 0.0, 0, Conversion.Val(txtShortTerm.Text) + Conversion.Val(txtLongTerm.Text)));
        }

        private void sprCurrYearSetoff_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtCurrentYearLoss.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[15, 4].Value));
            Applicability_PartBTIB1();
        }

        private void txtNormalRateTax_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtSplRateTax_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnAnonymousDonations_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) + Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxOnMaxMarginalRate_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtRebate_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text) > 0.0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) + Conversion.Val(txtTaxOnAnonymousDonations.Text) + Conversion.Val(txtTaxIncChargUs115BBI.Text) +Conversion.Val(txtTaxOnMaxMarginalRate.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, global::System.EventArgs e)
        {
            if (Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtNetAgriculturalIncome.Text) > 10000000.0)
            {
                txtSurcharge.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtTaxPayableOnTotalIncome.Text) * 0.075));
            }
            else
            {
                txtSurcharge.Text = "0";
            }
            txtEduCess.Text = Conversions.ToString(System.Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtSurcharge_TextChanged(object sender, global::System.EventArgs e)
        {
            txtEduCess.Text = Conversions.ToString(System.Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text)) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, global::System.EventArgs e)
        {
            txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, global::System.EventArgs e)
        {
            txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
        }

        private void txtRelief90_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtRelief91_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtInt234A_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, global::System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, global::System.EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, global::System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtAggregateLiability_TextChanged(object sender, global::System.EventArgs e)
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

        private void sprSchKPartB_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var sheet = sprSchKPartB_Sheet1;
                sheet.RowCount += 1;
            }
        }
    }
}
