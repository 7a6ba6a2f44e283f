using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void txtAdvTaxPaid_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalTaxesPaid.Text = Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text) + "";
        }

        private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
        }

        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprTenantDetails_Sheet1.RowCount += 1;
        }

        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                HPAdvanceNext();
        }

        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
            if (!grpITR2CoOwnProperty.Visible)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
                grpITR2CoOwnProperty.Visible = false;
        }

        private void btnTenantDetails_Click(object sender, System.EventArgs e)
        {
            if (!grbTenant.Visible)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new System.Drawing.Point(11, 56);
                grbTenant.BringToFront();
            }
            else
                grbTenant.Visible = false;
        }

        private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void HPAdvanceNext()
        {
            sprHouseProperty_Sheet1.ColumnCount += 1;
            sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 1].Width = sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 2].Width;
            sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 1].Label = sprHouseProperty_Sheet1.ColumnCount - Conversion.Val("1") + "";
            sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.ColumnHeader.Columns[sprHouseProperty_Sheet1.ColumnCount - 2].Font;

            for (int lngRow = 0, loopTo = sprHouseProperty_Sheet1.NonEmptyRowCount - 1; lngRow <= loopTo; lngRow++)
            {
                sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[lngRow, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
            }
        }

        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (e.Column > 0)
                HPCalculation(Convert.ToInt16(e.Column));

            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
        }

        private void HPCalculation(short intCol)
        {
            double dblAnnualLetableValue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intCol].Value));
            double dblRentUnrealised = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intCol].Value));
            double dblTaxesPaid = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intCol].Value));
            double dblBPlusCSum = dblRentUnrealised + dblTaxesPaid;

            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblBPlusCSum;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblAnnualLetableValue - dblBPlusCSum;
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) < 0d)
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;

            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            else
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));

            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) > 0d)
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) * 0.3d);
            else
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;

            sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
            sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, intCol].Value));

            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txTownedPropertyValue.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            txtTotalHPIncome.Text = "";
            txtHPArrears.Text = "";
            txtTotalHousePropIncome.Text = "";

            for (int lngColumnIndex = 1, loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; lngColumnIndex <= loopTo; lngColumnIndex++)
            {
                txtTotalAnnualLetableValue.Text = Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, lngColumnIndex].Value)) + "";
                txtRentUnrealised.Text = Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, lngColumnIndex].Value)) + "";
                txtTaxesPaidToLA.Text = Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, lngColumnIndex].Value)) + "";
                txtTotalBPlusC.Text = Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, lngColumnIndex].Value)) + "";
                txtTotalBalance.Text = Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, lngColumnIndex].Value)) + "";
                txTownedPropertyValue.Text = Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, lngColumnIndex].Value))) + "";
                txtTotal30Perct.Text = Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, lngColumnIndex].Value)) + "";
                txtTotalInterestPayable.Text = Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, lngColumnIndex].Value)) + "";
                txtTotalHPIncome.Text = Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, lngColumnIndex].Value)) + "";
                txtHPArrears.Text = Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, lngColumnIndex].Value))) + "";
                txtTotalHousePropIncome.Text = Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, lngColumnIndex].Value))) + "";
            }
        }

        private void txtArrearRent25B_TextChanged(object sender, System.EventArgs e)
        {
            txtHPTotal.Text = Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text) + "";
        }

        private void txtTotalHousePropIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtHPTotal.Text = Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text) + "";
        }

        private void txtHPTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtHPIncome.Text = Interaction.IIf(Conversion.Val(txtHPTotal.Text) < 0d, 0, Conversion.Val(txtHPTotal.Text)) + "";
            if (Conversion.Val(txtHPTotal.Text) < 0d)
            {
                txtHPLoss.Text = Conversion.Val(-Conversion.Val(txtHPTotal.Text)) + "";
                sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = 0;
            }
            else
            {
                txtHPLoss.Text = "";
                sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = txtHPTotal.Text;
            }

            sprCurrYearSetoff_Change(sender, new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0));
        }

        private void sprHouseProperty_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 4)
            {
                if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, false, false))
                    sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
                else
                    sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 0;
            }
        }
    }
}
