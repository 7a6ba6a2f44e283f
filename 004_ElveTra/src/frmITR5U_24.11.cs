/*
 * Recalculates an income tax return form as the user types. Each TextChanged handler reads its
 * input boxes with Conversion.Val (blank or non-numeric text reads as 0), adds or subtracts them,
 * and writes the result into a total box, often clamping negatives to 0. Assigning a TextBox's
 * Text raises that box's own TextChanged event, so when the target's handler is attached, one edit
 * ripples through gross and total income, tax and cess, interest, and finally tax payable or
 * refund. The house property grid grows by columns; its change handler recomputes the edited
 * column and rebuilds grid totals in text boxes that feed the same chain.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Business income is the plain sum of four boxes, with no clamping, so a negative entry
        /// lowers the total.
        /// </summary>
        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            this.txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(this.txtPGFromBusiness.Text) + Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) + Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) + Conversion.Val(this.txtBP115BBF.Text));
        }

        /// <summary>
        /// Short-term gains total is the sum of the four rate-wise boxes; any of them may be blank
        /// and then counts as 0.
        /// </summary>
        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(this.txtSTCG15Per.Text) + Conversion.Val(this.txtSTCG30Per.Text) + Conversion.Val(this.txtSTGCAppRate.Text) + Conversion.Val(this.txtSTCGDTAARate.Text));
        }

        /// <summary>
        /// Long-term gains total adds the three rate-wise boxes, mirroring the short-term handler
        /// above.
        /// </summary>
        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            this.txtLTCG.Text = Conversions.ToString(Conversion.Val(this.txtLTCG15Per.Text) + Conversion.Val(this.txtLTCG20Per.Text) + Conversion.Val(this.txtLTCGDTAARate.Text));
        }

        /// <summary>
        /// Capital gains income is short-term plus long-term; writing it can start further
        /// recalculation through txtCGIncome's own TextChanged.
        /// </summary>
        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            this.txtCGIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalSTCG.Text) + Conversion.Val(this.txtLTCG.Text));
        }

        /// <summary>
        /// Other-source income sums three boxes without clamping.
        /// </summary>
        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncome.Text) + Conversion.Val(this.txtIncSplRate.Text) + Conversion.Val(this.txtRaceHorseIncome.Text));
        }

        /// <summary>
        /// Subtracts current-year losses from the total and never lets the balance go below 0.
        /// </summary>
        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // Example: total 200000 with losses 250000 gives -50000, so the balance is written as
            // 0 rather than a negative figure.
            if (Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text) < 0.0)
                this.txtBalanceAftSetOff.Text = Conversions.ToString(0);
            else
                this.txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(this.txtTotal.Text) - Conversion.Val(this.txtLossesOfCurrentYear.Text));
        }

        /// <summary>
        /// Next step of the chain: brought-forward losses come off the balance, again floored at 0,
        /// producing gross total income.
        /// </summary>
        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text) < 0.0)
                this.txtGrossTotalIncome.Text = Conversions.ToString(0);
            else
                this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceAftSetOff.Text) - Conversion.Val(this.txtBfLossesSetOff.Text));
        }

        /// <summary>
        /// Total income is gross total income minus exempt income and Chapter VI-A deductions,
        /// floored at 0.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Both subtrahends are themselves totals kept by the two handlers that follow, so they
            // must be current for this result to be right.
            if (Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtIncNtFrmngPartOfTotalInc.Text) - Conversion.Val(this.txtDeductionChapVIA.Text) < 0.0)
                this.txtBalanceTotalIncome.Text = Conversions.ToString(0);
            else
                this.txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtGrossTotalIncome.Text) - Conversion.Val(this.txtIncNtFrmngPartOfTotalInc.Text) - Conversion.Val(this.txtDeductionChapVIA.Text));
        }

        /// <summary>
        /// Sums the three boxes whose total is subtracted from gross total income above.
        /// </summary>
        private void txtDeduction10A_TextChanged(object sender, EventArgs e)
        {
            this.txtIncNtFrmngPartOfTotalInc.Text = Conversions.ToString(Conversion.Val(this.txtDeduction10A.Text) + Conversion.Val(this.txtIncInvstmntFundRefrd.Text) + Conversion.Val(this.txtIncBusTrustRefrd.Text));
        }

        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            this.txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + Conversion.Val(this.txtDeductVIAII.Text));
        }

        /// <summary>
        /// Public, unlike its neighbours, so code outside this form can invoke it.
        /// </summary>
        public void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Overwrites its own box with the value after TPITRMod1.RoundNumberToNearest10 and
            // Math.Round, which can raise this event again; the re-entry ends once the rounded
            // text stays the same.
            this.txtBalanceTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtBalanceTotalIncome.Text))));
            // By operator order this is balance - SchSI + agricultural income, e.g. 500000 -
            // 100000 + 20000 = 420000; a negative result is written as 0.
            if (Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text) + Conversion.Val(this.txtAgriIncome.Text) < 0.0)
                this.txtAggregateIncome.Text = Conversions.ToString(0);
            else
                this.txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(this.txtBalanceTotalIncome.Text) - Conversion.Val(this.txtSchSITotalIncome.Text) + Conversion.Val(this.txtAgriIncome.Text));
            // Copies the rounded total into a second display box unchanged.
            this.txtTotalIncItem13.Text = Conversions.ToString(Conversion.Val(this.txtBalanceTotalIncome.Text));
        }

        /// <summary>
        /// Computes the 4% cess and total for the deemed-income figure.
        /// </summary>
        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            // Cess is 4% of (deemed income + surcharge), rounded with Math.Round (midpoint to
            // even) and cast to int under checked, so a value beyond int range throws
            // OverflowException. Example: (100000 + 10000) * 0.04 = 4400.
            this.txtdeemedEducation.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val((object)(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text))) * 0.04)));
            // Must follow the cess line because it reads the cess box just written: 100000 + 10000
            // + 4400 = 114400.
            this.txtdeemedTax.Text = Conversions.ToString(Conversion.Val(this.txtdeemedIncome.Text) + Conversion.Val(this.txtDeemedSurcharge.Text) + Conversion.Val(this.txtdeemedEducation.Text));
        }

        /// <summary>
        /// Chooses the larger of deemed tax and normal gross liability as gross tax payable and
        /// mirrors both into the credit schedule grid.
        /// </summary>
        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            // IIf evaluates both branches before choosing; on a tie the second value is written,
            // which is numerically the same.
            this.txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(this.txtdeemedTax.Text) > Conversion.Val(this.txtGrossTaxLiability.Text)), (object)Conversion.Val(this.txtdeemedTax.Text), (object)Conversion.Val(this.txtGrossTaxLiability.Text))));
            // Rows 0 and 1 of column 5 receive deemed tax and normal liability respectively.
            this.sprSchAMTC_Sheet1.Cells[0, 5].Value = (object)Conversion.Val(this.txtdeemedTax.Text);
            this.sprSchAMTC_Sheet1.Cells[1, 5].Value = (object)Conversion.Val(this.txtGrossTaxLiability.Text);
        }

        /// <summary>
        /// Tax on total income is normal-rate tax plus special-rate tax minus rebate, written as 0
        /// unless the result is strictly positive.
        /// </summary>
        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            // Example: 12000 + 3000 - 12500 = 2500 is written; with a rebate of 16000 the result
            // is -1000, so 0 is written.
            if (Conversion.Val((object)(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) - Conversion.Val(this.txtRebate.Text))) > 0.0)
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) - Conversion.Val(this.txtRebate.Text));
            else
                this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Same cess pattern as the deemed-income handler, applied to tax on total income plus
        /// surcharge.
        /// </summary>
        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            // Checked int cast: rounded values outside int range throw instead of wrapping.
            this.txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(Conversion.Val((object)(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtTotSurcharge.Text))) * 0.04)));
            // Reads the cess box written on the previous line, so the two lines must stay in this
            // order.
            this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtTotSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
        }

        /// <summary>
        /// Subtracts tax credit already used and floors at 0.
        /// </summary>
        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((object)(Conversion.Val(this.txtGrossTaxPayable.Text) - Conversion.Val(this.txtTaxPaid115JD.Text))) < 0.0)
                this.txtTaxPayable115JD.Text = Conversions.ToString(0);
            else
                this.txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(this.txtGrossTaxPayable.Text) - Conversion.Val(this.txtTaxPaid115JD.Text));
        }

        /// <summary>
        /// Net liability is the previous result minus total relief, floored at 0.
        /// </summary>
        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((object)(Conversion.Val(this.txtTaxPayable115JD.Text) - Conversion.Val(this.txtTotalRelief.Text))) < 0.0)
                this.txtNetTaxLiability.Text = Conversions.ToString(0);
            else
                this.txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayable115JD.Text) - Conversion.Val(this.txtTotalRelief.Text));
        }

        /// <summary>
        /// Total relief is the sum of the two relief boxes.
        /// </summary>
        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(this.txtRelief90.Text) + Conversion.Val(this.txtRelief91.Text));
        }

        /// <summary>
        /// Adds total interest to net liability; neither input is clamped here.
        /// </summary>
        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
        }

        /// <summary>
        /// Interest total is the sum of the four interest boxes.
        /// </summary>
        private void txtInt234A_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalInterest.Text = Conversions.ToString(Conversion.Val(this.txtInt234A.Text) + Conversion.Val(this.txtInt234B.Text) + Conversion.Val(this.txtInt234C.Text) + Conversion.Val(this.txtInt234F.Text));
        }

        /// <summary>
        /// Splits the difference between liability and taxes paid into either tax payable or
        /// refund.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            // Tax payable holds only the excess of liability over taxes paid, else 0. Example:
            // liability 50000, paid 45000 gives 5000.
            this.txtTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(this.txtAggregateLiability.Text) > Conversion.Val(this.txtTotalTaxesPaid.Text)), (object)(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text)), (object)0)));
            // Refund is the mirror case; when the two are equal both boxes show 0, and at most one
            // is ever nonzero.
            this.txtRefund.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(this.txtAggregateLiability.Text) < Conversion.Val(this.txtTotalTaxesPaid.Text)), (object)(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text)), (object)0)));
        }

        /// <summary>
        /// Taxes paid total adds advance tax, TDS, TCS and self-assessment tax.
        /// </summary>
        private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
        }

        /// <summary>
        /// Grows the co-owner grid by one row when the user moves forward past its end, so entry
        /// can continue.
        /// </summary>
        private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Moving backward (AdvanceNext false) leaves the grid unchanged.
            if (!e.AdvanceNext)
                return;
            FarPoint.Win.Spread.SheetView sheetView = this.sprITR2CoOwnerProp_Sheet1;
            // Checked addition: a RowCount at int.MaxValue would throw rather than wrap.
            sheetView.RowCount = checked(sheetView.RowCount + 1);
        }

        /// <summary>
        /// Same row-growing behaviour for the tenant grid.
        /// </summary>
        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            FarPoint.Win.Spread.SheetView sheetView = this.sprTenantDetails_Sheet1;
            sheetView.RowCount = checked(sheetView.RowCount + 1);
        }

        /// <summary>
        /// The house property grid grows sideways: advancing past the end adds a column, not a row.
        /// </summary>
        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            this.HPAdvanceNext();
        }

        /// <summary>
        /// Toggles the co-owner panel; the first click shows it, the next hides it.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!this.grpITR2CoOwnProperty.Visible)
            {
                this.grpITR2CoOwnProperty.Visible = true;
                // Brings the panel above sibling controls it may overlap once shown.
                this.grpITR2CoOwnProperty.BringToFront();
            }
            else
                this.grpITR2CoOwnProperty.Visible = false;
        }

        /// <summary>
        /// Toggles the tenant panel the same way, but also moves it to a fixed position each time
        /// it opens.
        /// </summary>
        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            if (!this.grbTenant.Visible)
            {
                this.grbTenant.Visible = true;
                this.grbTenant.Location = new Point(11, 56);
                this.grbTenant.BringToFront();
            }
            else
                this.grbTenant.Visible = false;
        }

        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread; whichever grid was clicked last
        /// wins.
        /// </summary>
        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)this.sprHouseProperty;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)this.sprTenantDetails;
        }

        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)this.sprITR2CoOwnerProp;
        }

        /// <summary>
        /// Appends one column to the house property grid, copying header width and font and each
        /// used row's font, cell type and formula from the column before. Needs at least one
        /// existing column, since it reads index ColumnCount - 2.
        /// </summary>
        private void HPAdvanceNext()
        {
            // Growing the count first makes ColumnCount - 1 the new column and ColumnCount - 2 its
            // template.
            FarPoint.Win.Spread.SheetView sheetView = this.sprHouseProperty_Sheet1;
            sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
            // The header label is the new column's index, e.g. growing from 3 to 4 columns labels
            // the new column "3".
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString((double)this.sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
            this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
            // Only rows up to NonEmptyRowCount - 1 are copied; later rows keep default cell
            // settings.
            int num = checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
            for (int index2 = 0; index2 <= num; ++index2)
            {
                // Copying the cell type keeps editors such as the row 4 check box consistent in
                // the new column.
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Font = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
                this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = this.sprHouseProperty_Sheet1.Cells[index2, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
            }
        }

        /// <summary>
        /// Recalculates the edited column, then sets row 5 to 1 when row 4 reads as "False".
        /// </summary>
        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 0 is excluded from recalculation; the short cast is checked and throws above
            // 32767.
            if (e.Column > 0)
                this.HPCalculation(checked((short)e.Column));
            // The row 4 test still runs for column 0; a value equal to "False" under VB comparison
            // rules resets row 5 to 1.
            if (!Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[4, e.Column].Value), (object)"False", false))
                return;
            this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = (object)1;
        }

        /// <summary>
        /// Works down one column: rows 9-11 are inputs, rows 12-15, 17 and 19 derived, rows 16 and
        /// 18 read as entered. Then every column's values are re-totalled into text boxes.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double num1 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, (int)intCol].Value));
            double num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, (int)intCol].Value));
            double num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, (int)intCol].Value));
            // Example: row 9 = 300000, row 10 = 0, row 11 = 20000 gives row 12 = 20000.
            double num4 = num2 + num3;
            this.sprHouseProperty_Sheet1.Cells[12, (int)intCol].Value = (object)num4;
            this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = (object)(num1 - num4);
            // Row 13 = row 9 - row 12 = 280000, floored at 0.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)) < 0.0)
                this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value = (object)0;
            // Row 14 is row 13 scaled by the row 5 factor only when row 4 reads "True" (e.g. 0.5
            // gives 140000); otherwise it is row 13 rounded, 280000.
            if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[4, (int)intCol].Value), (object)"True", false))
                this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value = (object)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[5, (int)intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)));
            else
                this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value = (object)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, (int)intCol].Value)));
            // Row 15 is 30% of a positive row 14, rounded: 280000 gives 84000; zero or negative
            // gives 0.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) > 0.0)
                this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = (object)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) * 0.3);
            else
                this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value = (object)0;
            // Row 17 = row 15 + row 16, e.g. 84000 + 50000 = 134000.
            this.sprHouseProperty_Sheet1.Cells[17, (int)intCol].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[15, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, (int)intCol].Value)));
            // Row 19 = row 14 - row 17 + row 18, e.g. 280000 - 134000 + 0 = 146000.
            this.sprHouseProperty_Sheet1.Cells[19, (int)intCol].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, (int)intCol].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[17, (int)intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[18, (int)intCol].Value)));
            // Totals are cleared and rebuilt from every column, so re-editing a column never
            // double-counts; a cleared box reads as 0.
            this.txtTotalAnnualLetableValue.Text = "";
            this.txtRentUnrealised.Text = "";
            this.txtTaxesPaidToLA.Text = "";
            this.txtTotalBPlusC.Text = "";
            this.txtTotalBalance.Text = "";
            this.txTownedPropertyValue.Text = "";
            this.txtTotal30Perct.Text = "";
            this.txtTotalInterestPayable.Text = "";
            this.txtTotalHPIncome.Text = "";
            this.txtHPArrears.Text = "";
            this.txtTotalHousePropIncome.Text = "";
            // Sums columns 1 to NonEmptyColumnCount - 1, skipping column 0 like the change
            // handler.
            int num5 = checked(this.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (int index = 1; index <= num5; ++index)
            {
                // Each assignment inside the loop raises that box's TextChanged, so downstream
                // handlers run once per column with partial totals and end with the full sum.
                this.txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(this.txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[9, index].Value)));
                this.txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(this.txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[10, index].Value)));
                this.txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(this.txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[11, index].Value)));
                this.txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(this.txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[12, index].Value)));
                this.txtTotalBalance.Text = Conversions.ToString(Conversion.Val(this.txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[13, index].Value)));
                // Rows 14, 18 and 19 are rounded before being added; the other rows are summed as
                // stored.
                this.txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(this.txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[14, index].Value))));
                this.txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(this.txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[15, index].Value)));
                this.txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[16, index].Value)));
                this.txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[17, index].Value)));
                this.txtHPArrears.Text = Conversions.ToString(Conversion.Val(this.txtHPArrears.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[18, index].Value))));
                this.txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[19, index].Value))));
            }
        }

        /// <summary>
        /// Both this handler and the next compute the same total, so a change in either input
        /// refreshes it.
        /// </summary>
        private void txtArrearRent25B_TextChanged(object sender, EventArgs e)
        {
            this.txtHPTotal.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtArrearRent25B.Text));
        }

        /// <summary>
        /// Mirror of the arrears handler above.
        /// </summary>
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            this.txtHPTotal.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtArrearRent25B.Text));
        }

        /// <summary>
        /// Splits the house property total into income (floored at 0) and loss, and pushes the
        /// income into the current-year set-off grid.
        /// </summary>
        private void txtHPTotal_TextChanged(object sender, EventArgs e)
        {
            // Example: a total of -30000 gives income 0 here and a loss of 30000 below.
            this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(this.txtHPTotal.Text) < 0.0), (object)0, (object)Conversion.Val(this.txtHPTotal.Text))));
            if (Conversion.Val(this.txtHPTotal.Text) < 0.0)
            {
                // The loss is the magnitude of the negative total; the set-off grid's house
                // property cell is then 0.
                this.txtHPLoss.Text = Conversions.ToString(Conversion.Val((object)(-Conversion.Val(this.txtHPTotal.Text))));
                this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = (object)0;
            }
            else
            {
                this.txtHPLoss.Text = "";
                // A non-negative total clears the loss box and stores the total's text, not a
                // number, in the set-off cell.
                this.sprCurrYearSetoff_Sheet1.Cells[0, 1].Value = (object)this.txtHPTotal.Text;
            }
            // Calls the set-off grid's change handler directly with event arguments for cell (0,
            // 0) on that grid, so it recalculates after the write above.
            this.sprCurrYearSetoff_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprCurrYearSetoff), 0, 0));
        }

        /// <summary>
        /// Keeps row 5 in step with the row 4 check box when its button is clicked.
        /// </summary>
        private void sprHouseProperty_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Clicks in any other row are ignored.
            if (e.Row != 4)
                return;
            // A row 4 value equal to false sets the row 5 factor to 1; any other value sets it to
            // 0.
            if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(this.sprHouseProperty_Sheet1.Cells[4, e.Column].Value), (object)false, false))
                this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = (object)1;
            else
                this.sprHouseProperty_Sheet1.Cells[5, e.Column].Value = (object)0;
        }
    }
}
