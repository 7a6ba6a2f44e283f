using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24
    {
        internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSur25 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalSur { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234F { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234C { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234B { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234A { get; set; }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text));
        }

        private void txtSplRateTax_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text));
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * .04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtdeemedTax.Text) > Conversion.Val(this.txtGrossTaxLiability.Text), Conversion.Val(this.txtdeemedTax.Text), Conversion.Val(this.txtGrossTaxLiability.Text))));
            if (!Sec115BBA_115BABapp())
            {
                this.txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(Conversion.Val(this.txtdeemedTax.Text));
            }
        }

        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            this.txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtdeemedTax.Text) > Conversion.Val(this.txtGrossTaxLiability.Text), Conversion.Val(this.txtdeemedTax.Text), Conversion.Val(this.txtGrossTaxLiability.Text))));
            if (!Sec115BBA_115BABapp())
            {
                this.txtTaxOthProvCurrAssYr.Text = Conversions.ToString(Conversion.Val(this.txtGrossTaxLiability.Text));
            }
        }

        private void spr80GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationA.Text = Conversions.ToString(0);
            this.txtELgAmtDonationA.Text = Conversions.ToString(0);
            this.txtCashDonationA.Text = Conversions.ToString(0);
            this.txtOthDonationA.Text = Conversions.ToString(0);
            int income = spr80GA_Sheet1.NonEmptyRowCount - 1;
            var loopTo = income;
            for (var temLoop = 0; temLoop <= loopTo; temLoop++)
            {
                spr80GA_Sheet1.Cells[temLoop, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[temLoop, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[temLoop, 7].Value);
                this.txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationA.Text), spr80GA_Sheet1.Cells[temLoop, 6].Value));
                this.txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationA.Text), spr80GA_Sheet1.Cells[temLoop, 7].Value));
                this.txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationA.Text), spr80GA_Sheet1.Cells[temLoop, 8].Value));
                this.txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[temLoop, 9].Value));
            }
        }

        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationB.Text = Conversions.ToString(0);
            this.txtELgAmtDonationB.Text = Conversions.ToString(0);
            this.txtCashDonationB.Text = Conversions.ToString(0);
            this.txtOthDonationB.Text = Conversions.ToString(0);
            int income = spr80GB_Sheet1.NonEmptyRowCount - 1;
            var loopTo = income;
            for (int temLoop = 0; temLoop <= loopTo; temLoop++)
            {
                spr80GB_Sheet1.Cells[temLoop, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[temLoop, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[temLoop, 7].Value);
                this.txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationB.Text), spr80GB_Sheet1.Cells[temLoop, 6].Value));
                this.txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationB.Text), spr80GB_Sheet1.Cells[temLoop, 7].Value));
                this.txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationB.Text), spr80GB_Sheet1.Cells[temLoop, 8].Value));
                this.txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[temLoop, 9].Value));
            }
        }

        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationD.Text = Conversions.ToString(0);
            this.txtELgAmtDonationD.Text = Conversions.ToString(0);
            this.txtCashDonationd.Text = Conversions.ToString(0);
            this.txtOthDonationD.Text = Conversions.ToString(0);
            int income = spr80GD_Sheet1.NonEmptyRowCount - 1;
            var loopTo = income;
            for (int temLoop = 0; temLoop <= loopTo; temLoop++)
            {
                spr80GD_Sheet1.Cells[temLoop, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[temLoop, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[temLoop, 8].Value);
                this.txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationd.Text), spr80GD_Sheet1.Cells[temLoop, 7].Value));
                this.txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationD.Text), spr80GD_Sheet1.Cells[temLoop, 8].Value));
                this.txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationD.Text), spr80GD_Sheet1.Cells[temLoop, 9].Value));
                this.txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[temLoop, 10].Value));
            }
        }

        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtAmtDonationC.Text = Conversions.ToString(0);
            this.txtELgAmtDonationC.Text = Conversions.ToString(0);
            this.txtCashDonationC.Text = Conversions.ToString(0);
            this.txtOthDonationC.Text = Conversions.ToString(0);
            int income = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int temLoop = 0, loopTo = income; temLoop <= loopTo; temLoop++)
            {
                spr80GC_Sheet1.Cells[temLoop, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[temLoop, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[temLoop, 7].Value);
                this.txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtCashDonationC.Text), spr80GC_Sheet1.Cells[temLoop, 6].Value));
                this.txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOthDonationC.Text), spr80GC_Sheet1.Cells[temLoop, 7].Value));
                this.txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtAmtDonationC.Text), spr80GC_Sheet1.Cells[temLoop, 8].Value));
                this.txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[temLoop, 9].Value));
            }
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(this.txtCashDonationA.Text) + Conversion.Val(this.txtCashDonationB.Text) + Conversion.Val(this.txtCashDonationC.Text) + Conversion.Val(this.txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(this.txtOthDonationA.Text) + Conversion.Val(this.txtOthDonationB.Text) + Conversion.Val(this.txtOthDonationC.Text) + Conversion.Val(this.txtOthDonationD.Text));
        }

        private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalDonations.Text = Conversions.ToString(Conversion.Val(this.txtAmtDonationA.Text) + Conversion.Val(this.txtAmtDonationB.Text) + Conversion.Val(this.txtAmtDonationC.Text) + Conversion.Val(this.txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(this.txtELgAmtDonationA.Text) + Conversion.Val(this.txtELgAmtDonationB.Text) + Conversion.Val(this.txtELgAmtDonationC.Text) + Conversion.Val(this.txtELgAmtDonationD.Text));
        }

        private void txtInterestExmptIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtNetAgriIncome.Text) < 0D)
                txtNetAgriIncome.Text = Conversions.ToString(0);
            txtAgriIncome.Text = txtNetAgriIncome.Text;
            txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text));
        }

        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBusinessActivity_Sheet1.RowCount += 1;
            }
        }

        private void sprBusinessActivity_SubEditorClosed(object sender, FarPoint.Win.Spread.SubEditorClosedEventArgs e)
        {
            var fs = (FarPoint.Win.Spread.FpSpread)(e.SubEditor);
            if (fs.ActiveSheet.SelectionCount > 0)
            {
                var selIndex = e.Column;
                if (selIndex == 0)
                {
                    if (fs.ActiveSheet.NonEmptyRowCount != 0)
                    {
                        sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = fs.ActiveSheet.Cells[fs.ActiveSheet.ActiveRowIndex, 3].Text;
                        sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = fs.ActiveSheet.Cells[fs.ActiveSheet.ActiveRowIndex, 2].Text;
                    }
                }
            }
        }

        private void sprBBS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprBBS_Sheet1.RowCount += 1;
            }
        }

        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) < 0D)
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalInterest_TextChanged(object sender, EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtTotalSur.Text = Conversions.ToString(Conversion.Val(txtSur25.Text) + Conversion.Val(txtSurcharge.Text));
            txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * .04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTDSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtTCSPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
        }

        private void txtEduCess_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
        }
    }
}
