using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class frmITR7U_24 : Form
    {

        internal virtual TextBox txtHPIncome { get; set; }

        private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(this.sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(this.sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(this.sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(this.txtExmptIncomeUS1023C.Text) > 0.0)
            {
                this.txtBt2IncomeFromHP.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
            }
            else if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                this.txtPartB37i.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
            }
            else
            {
                this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
            }
            if (Conversion.Val(this.txtHousePropIncome.Text) >= 0.0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(this.txtHousePropIncome.Text);
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val((object)(-Conversion.Val(this.txtHousePropIncome.Text)));
                this.sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
            }
            this.Applicability_PartBTIB1();
        }

        private void txtShortTerm_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtShortTerm.Text) >= 0.0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(this.txtShortTerm.Text);
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }
            this.txtTotalCapGain.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text) < 0.0, 0, Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text))));
        }

        private void txtLongTerm_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtLongTerm.Text) >= 0.0)
            {
                this.sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(this.txtLongTerm.Text);
            }
            else
            {
                this.sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = 0;
            }
            this.txtTotalCapGain.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text) < 0.0, 0, Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text))));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtCurrentYearLoss.Text = Conversions.ToString(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[15, 2].Value) + Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[15, 3].Value) + Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[15, 4].Value));
            this.Applicability_PartBTIB1();
        }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
            {
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
                return;
            }
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtSplRateTax_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
            {
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
                return;
            }
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtTaxOnAnonymousDonations_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
            {
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
                return;
            }
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtTaxOnMaxMarginalRate_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
            {
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
                return;
            }
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtRebate_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
            {
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
                return;
            }
            this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtNetAgriculturalIncome.Text) > 10000000.0)
            {
                this.txtSurcharge.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) * 0.075));
            }
            else
            {
                this.txtSurcharge.Text = "0";
            }
            this.txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text)) * 0.04));
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            this.txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text)) * 0.04));
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            this.txtRelief90.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            this.txtRelief91.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text));
        }

        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(this.txtRelief90.Text) + Conversion.Val(this.txtRelief91.Text));
        }

        private void txtRelief91_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(this.txtRelief90.Text) + Conversion.Val(this.txtRelief91.Text));
        }

        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalInterest.Text = Conversions.ToString(Conversion.Val(this.txtInt234A.Text) + Conversion.Val(this.txtInt234B.Text) + Conversion.Val(this.txtInt234C.Text) + Conversion.Val(this.txtInt234F.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, EventArgs e)
        {
            this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
        }

        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtAggregateLiability.Text) > Conversion.Val(this.txtTotalTaxesPaid.Text))
            {
                this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text));
                this.txtRefund.Text = "0";
                return;
            }
            this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text));
            this.txtTaxPayable.Text = "0";
        }

        private void sprSchKPartB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet1 = this.sprSchKPartB_Sheet1;
                sheet1.RowCount = checked(sheet1.RowCount + 1);
            }
        }
    }
}
