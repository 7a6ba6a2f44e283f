/*
 * Handlers and calculations for an ITR-6 entry form. They read values from FarPoint spread sheets
 * and text boxes, recompute derived figures, and write them back to other cells and text boxes.
 * Several handlers pass their result on in a chain: one writes a text box whose own TextChanged
 * handler then carries the value further. Other code calls Change handlers directly with null
 * arguments to force a recalculation, so those handlers must ignore their arguments. Numbers are
 * read with Conversion.Val, so text without a leading number counts as 0.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
{
        /// <summary>
        /// Recomputes rows 12 to 19 of one sprHouseProperty column, then rebuilds the grand-total
        /// text boxes from every column. Example: row 9 = 100000, row 10 = 5000 and row 11 = 10000
        /// give row 12 = 15000 and row 13 = 85000. With row 4 "True" and row 5 = 0.5, row 14 =
        /// 42500 and row 15 = 12750. With row 16 = 2000, row 17 = 14750, and with row 18 = 0, row
        /// 19 = 27750.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double dblAnnualLetableValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double dblTaxesPaidLA = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double dblInterestPayable = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            double dblTotal = dblTaxesPaidLA + dblInterestPayable;

            // Row 12 holds rows 10 + 11. Row 13 is row 9 minus that sum, floored at 0 just below,
            // so rows 14 to 19 never start from a negative balance.
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTotal;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblAnnualLetableValue - dblTotal;
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
            {

                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }
            // When row 4 compares equal to "True" (binary comparison), row 13 is scaled by the
            // factor in row 5. Otherwise row 13 is carried over whole. Math.Round uses banker's
            // rounding by default, so 2.5 becomes 2.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
            }

            // Row 15 is 30% of row 14, rounded, and only when row 14 is positive. Because row 13
            // is floored at 0, row 14 can only be non-positive if row 5 is zero or negative.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3);
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }
            // Row 17 adds row 16 to the 30% figure. Row 19 is then row 14 minus row 17 plus row
            // 18, and it is not floored, so it can go negative.
            sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value);
            sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Value);

            // The totals are cleared and summed again over all columns, not just intCol. This
            // keeps them consistent after any single column changes and avoids adding the same
            // column twice.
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
            int intLoopCounter = 0;
            // Column 0 is never summed; columns 1 to NonEmptyColumnCount - 1 are. Each box
            // accumulates one row, rows 9 to 19 in order. Rows 14 and 19 are rounded per column
            // before they are added.
            for (intLoopCounter = 1; intLoopCounter <= (sprHouseProperty_Sheet1.NonEmptyColumnCount - 1); intLoopCounter++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intLoopCounter].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intLoopCounter].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intLoopCounter].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, intLoopCounter].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intLoopCounter].Value));
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intLoopCounter].Value)));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intLoopCounter].Value));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intLoopCounter].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intLoopCounter].Value));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intLoopCounter].Value));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, intLoopCounter].Value)));
            }
        }
        /// <summary>
        /// Toggles the tenant group box. Each time it is shown, it is moved to a fixed spot,
        /// brought to the front and resized.
        /// </summary>
        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            if (grbTenant.Visible == false)
            {

                grbTenant.Visible = true;
                grbTenant.Location = new System.Drawing.Point(11, 56);
                grbTenant.BringToFront();
                grbTenant.Size = new System.Drawing.Size(428, 155);
            }
            else
            {

                grbTenant.Visible = false;
            }

        }
        /// <summary>
        /// Hides the panel, then reruns both spread Change handlers with null arguments so the
        /// figures that depend on them are recalculated.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {

            pnlLTCG9.Visible = false;
            sprDeduct9_Change(null, null);
            sprLTCG_Change(null, null);
        }
        private void txtDTAA_TextChanged(object sender, EventArgs e)
        {

        }
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // A new validator object is created on every click. The arguments "6" and "" are
            // passed as they stand.
            JsonValidationSW json = new JsonValidationSW();
            json.ITRSelection("6", "");
        }
        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            // The tooltip text is set again on every mouse enter.
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }
        /// <summary>
        /// Copies the row 16 figures in columns 5 and 6 into text boxes. Because of Val, a blank or
        /// non-numeric cell shows as 0. txtTaxOthProvCurrAssYr_TextChanged also calls this with
        /// null arguments.
        /// </summary>
        private void sprMATC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtTaxCredUs115JAA.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[16, 5].Value));
            txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[16, 6].Value));
        }
        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // When chkEditGCSetoff is checked, CGSetOff is skipped so manual edits in the sheet
            // are kept. The boxes below then show those edited values.
            if (chkEditGCSetoff.Checked == false)
            {

                CGSetOff();
            }
            // Rows 1 to 7 of column 10 are copied as they are, without Val, so the boxes show the
            // cell contents unchanged. The total below uses Val, so non-numeric cells add 0.
            txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) +
                Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) +
                Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }
        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            // Gross total income is the balance minus brought-forward losses, floored at 0; for
            // example, 40000 - 55000 gives 0. txtBfLossesSetOff_TextChanged applies the same rule,
            // so an edit to either box gives the same result.
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {

                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {

                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }
        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // The balance is the total minus current-year losses, floored at 0; for example, 50000
            // - 60000 gives 0. Writing txtBalanceAftSetOff.Text raises its TextChanged event when
            // the text changes, which carries the new balance on to txtGrossTotalIncome.
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
            {

                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
        }
        private void txtLossesOfCurrentYear_TextChanged(object sender, EventArgs e)
        {
            // This repeats the txtTotal_TextChanged rule so that editing either input updates the
            // balance.
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
            {

                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
            {

                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
        }
        private void txtBfLossesSetOff_TextChanged(object sender, EventArgs e)
        {
            // This repeats the txtBalanceAftSetOff_TextChanged rule for edits to the losses box.
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {

                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {

                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        private void txtTaxOthProvCurrAssYr_TextChanged(object sender, EventArgs e)
        {
            // Only one side of the difference is ever non-zero. When the tax in
            // txtTaxUs115JBCurrAssYr is higher, its excess goes to sprMATC cell [15,2]; when the
            // other tax is higher, its excess goes to txtAmtOfTaxWithCred. Equal values set both
            // to 0. Example: 80000 and 100000 give a cell value of 0 and text of 20000.
            if (Conversion.Val(txtTaxUs115JBCurrAssYr.Text) > Conversion.Val(txtTaxOthProvCurrAssYr.Text))
            {

                sprMATC_Sheet1.Cells[15, 2].Value = Conversion.Val(txtTaxUs115JBCurrAssYr.Text) - Conversion.Val(txtTaxOthProvCurrAssYr.Text);
            }
            else
            {

                sprMATC_Sheet1.Cells[15, 2].Value = 0;
            }

            if (Conversion.Val(txtTaxOthProvCurrAssYr.Text) > Conversion.Val(txtTaxUs115JBCurrAssYr.Text))
            {

                txtAmtOfTaxWithCred.Text = Conversions.ToString(Conversion.Val(txtTaxOthProvCurrAssYr.Text) - Conversion.Val(txtTaxUs115JBCurrAssYr.Text));
            }
            else
            {

                txtAmtOfTaxWithCred.Text = Conversions.ToString(0);
            }
            // Called explicitly after writing the sheet, so the row 16 text boxes are refreshed
            // from it.
            sprMATC_Change(null, null);
        }
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // Inserts a row into whichever spread TPITRMod1 currently marks as active.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // Rows are never deleted from sprHouseProperty through this menu. For any other active
            // spread, the row is deleted first and the matching Change handler is then run with
            // null arguments to recompute its totals. A spread not listed in the switch has its
            // row deleted with no recalculation.
            if (TPITRMod1.activeSpread.Name != "sprHouseProperty")
            {

                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                switch (TPITRMod1.activeSpread.Name ?? "")
                {
                    case "spr80GA":
                        {
                            spr80GA_Change(null, null);
                            break;
                        }
                    case "spr80GB":
                        {
                            spr80GB_Change(null, null);
                            break;
                        }
                    case "spr80GC":
                        {
                            spr80GC_Change(null, null);
                            break;
                        }
                    case "spr80GD":
                        {
                            spr80GD_Change(null, null);
                            break;
                        }
                    case "sprIncChargebleIT3":
                        {
                            sprIncChargebleIT3_Change(null, null);
                            break;
                        }
                    case "sprAdvanceTax":
                        {
                            sprAdvanceTax_Change(null, null);
                            break;
                        }
                    case "sprTDS16A":
                        {
                            sprTDS16A_Change(null, null);
                            break;
                        }
                    case "sprTDS26QB":
                        {
                            sprTDS26QB_Change(null, null);
                            break;
                        }
                    case "sprTCS":
                        {
                            sprTCS_Change(null, null);
                            break;
                        }
                    case "sprITR2SchdTR":
                        {
                            sprITR2SchdTR_Change(null, null);
                            break;
                        }
                    case "sprSchUD":
                        {
                            sprSchUD_Change(null, null);
                            break;
                        }
                    case "sprSch10AA":
                        {
                            sprSch10AA_Change(null, null);
                            break;
                        }
                    case "sprOSOther":
                        {
                            sprOSOther_Change(null, null);
                            break;
                        }
                    case "sprOS2":
                        {
                            sprOS2_Change(null, null);
                            break;
                        }
                    case "sprDeduction":
                        {
                            sprDeduction_Change(null, null);
                            break;
                        }
                    case "sprIASDetails":
                        {
                            sprIASDetails_Change(null, null);
                            break;
                        }
                    case "sprSchICDS":
                        {
                            sprSchICDS_Change(null, null);
                            break;
                        }
                    case "sprCG112A":
                        {
                            sprCG112A_Change(null, null);
                            break;
                        }
                    case "sprCG115AD":
                        {
                            sprCG115AD_Change(null, null);
                            break;
                        }
                }
            }
        }
    }
}
