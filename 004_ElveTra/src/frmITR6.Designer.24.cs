/*
 * Recalculates derived figures on a Windows Forms return-entry screen whenever the user edits a
 * FarPoint Spread grid or a text box. Entries cascade from one field to the next: the
 * house-property grid fills its computed rows and column totals, the set-off text boxes feed one
 * another, and the MAT grid and its two summary boxes refresh together. Several handlers are also
 * called directly with null arguments so that a panel close or a row deletion re-runs the same
 * arithmetic as a user edit. Conversion.Val is used throughout, so a blank or non-numeric cell or
 * box counts as 0.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the computed rows of column intCol and then re-sums every data column into the
        /// summary text boxes, so it must run after any edit to rows 4, 5, 9, 10, 11, 16 or 18 of
        /// that column. For example, with 100000 in row 9, 20000 in row 10, 5000 in row 11, 10000
        /// in row 16, 0 in row 18 and row 4 not "True": row 12 is 25000, row 13 is 75000, row 14 is
        /// 75000, row 15 is 22500, row 17 is 32500 and row 19 is 42500.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double dblCOLvalue = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double dblCInterestPayableValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double dblCOTValue = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);
            // Row 12 holds the two deductions (rows 10 and 11) together, and row 13 is row 9 less
            // that sum.
            double dblTotValue = dblCInterestPayableValue + dblCOTValue;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = dblTotValue;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = dblCOLvalue - dblTotValue;
            // The balance is clamped at zero, so deductions larger than row 9 give 0 rather than a
            // negative amount.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }

            // The comparison is an ordinal, case-sensitive string match against "True", so only
            // that exact text applies the row 5 multiplier.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                // When row 4 matches, the balance is scaled by row 5, e.g. 0.5 times 75000 gives
                // 37500. Math.Round with no mode rounds halves to even, so 2.5 becomes 2.
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) * Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value));
            }
            // Row 15 is 30 percent of row 14 only when row 14 is positive. A zero or negative row
            // 14 gives 0 here instead of a negative deduction.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) * 0.3d);
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }

            // Row 17 adds row 16 to the row 15 amount, and row 19 is row 14 less row 17 plus row
            // 18. Row 19 is not clamped, so it can go negative.
            sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value);
            sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Value) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Value);

            // The boxes are cleared first because each box is its own running total: Val("") is 0,
            // so the loop below starts every sum from zero.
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
            // Columns 1 through NonEmptyColumnCount - 1 are summed, so column 0 is never added.
            // With zero or one non-empty column the loop does not run and every box stays blank.
            int tmpHPC = checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
            for (int Colcnt = 1; Colcnt <= tmpHPC; Colcnt++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[9, Colcnt].Value));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[10, Colcnt].Value));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[11, Colcnt].Value));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[12, Colcnt].Value));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[13, Colcnt].Value));
                // Only rows 14 and 19 are rounded per column before they are added. The other
                // totals add the stored values unchanged.
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, Colcnt].Value)));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[15, Colcnt].Value));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[16, Colcnt].Value));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[17, Colcnt].Value));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, Colcnt].Value));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + System.Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[19, Colcnt].Value)));
            }
        }

        /// <summary>
        /// Toggles the tenant group box. Each time it is shown, it is moved to (11, 56), resized to
        /// 428 by 155 and brought in front of overlapping controls.
        /// </summary>
        private void btnTenantDetails_Click(object sender, System.EventArgs e)
        {
            if (!grbTenant.Visible)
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
        /// Hides the panel and then runs the deduction and the capital-gains change handlers in
        /// that order with null arguments, so both grids recalculate from what was entered in the
        /// panel.
        /// </summary>
        private void btnLTCG9_Click(object sender, System.EventArgs e)
        {
            pnlLTCG9.Visible = false;
            sprDeduct9_Change(null, null);
            sprLTCG_Change(null, null);
        }

        private void txtDTAA_TextChanged(object sender, System.EventArgs e)
        {

        }

        /// <summary>
        /// Opens a new JsonValidationSW instance for each click and passes it the "6U" selection
        /// with an empty second argument.
        /// </summary>
        private void picValidateJson_Click(object sender, System.EventArgs e)
        {
            JsonValidationSW frmValidateJsonSW = new JsonValidationSW();
            frmValidateJsonSW.ITRSelection("6U", "");
        }

        /// <summary>
        /// The tooltip is set again on each mouse entry, so the text shown is always this literal.
        /// </summary>
        private void picValidateJson_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        /// <summary>
        /// Copies columns 5 and 6 of grid row 16 into the two summary boxes through Val, so a blank
        /// cell appears as "0". Neither argument is read, which lets other handlers call this with
        /// null.
        /// </summary>
        private void sprMATC_Change(object sender, ChangeEventArgs e)
        {
            txtAmtTaxCredUs115JAA.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[16, 5].Value));
            txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(Conversion.Val(sprMATC_Sheet1.Cells[16, 6].Value));
        }

        private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
        {
            // While chkEditGCSetoff is checked, CGSetOff is skipped so that values typed into the
            // grid are kept. Otherwise the grid is recomputed before its results are read.
            if (!chkEditGCSetoff.Checked)
            {
                CGSetOff();
            }

            // Rows 1 to 7 of column 10 are copied as-is without Val, so each box shows the cell's
            // own text. The total below does use Val, and blanks count as 0 there.
            txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            txtSTGCAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
            txtLTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
        }

        /// <summary>
        /// The gross total is the balance after set-off less the brought-forward losses, floored at
        /// zero. For example, 400000 less 450000 gives 0. The same code runs from
        /// txtBfLossesSetOff_TextChanged, so a change to either input updates the result.
        /// </summary>
        private void txtBalanceAftSetOff_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        /// <summary>
        /// The balance is the total less current-year losses when that difference is positive, and
        /// 0 otherwise, so equal amounts also give 0. For example, 500000 less 100000 gives 400000.
        /// The same logic runs when the losses box changes.
        /// </summary>
        private void txtTotal_TextChanged(object sender, System.EventArgs e)
        {

            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Duplicates txtTotal_TextChanged so that either input box recomputes the balance.
        /// </summary>
        private void txtLossesOfCurrentYear_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// Duplicates txtBalanceAftSetOff_TextChanged so that editing the brought-forward losses
        /// recomputes the gross total.
        /// </summary>
        private void txtBfLossesSetOff_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        /// <summary>
        /// Splits the difference between the two tax amounts: the excess of the 115JB tax goes into
        /// grid cell [15, 2], and the excess of the other tax goes into txtAmtOfTaxWithCred. At
        /// most one of the two is non-zero. For example, 80000 against 50000 puts 30000 in the cell
        /// and 0 in the box. Equal amounts put 0 in both.
        /// </summary>
        private void txtTaxOthProvCurrAssYr_TextChanged(object sender, System.EventArgs e)
        {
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

            // Refreshes the two MAT summary boxes after cell [15, 2] changes, because setting the
            // cell in code is followed here by a direct call to the change handler.
            sprMATC_Change(null, null);
        }

        /// <summary>
        /// Inserts a row into whichever grid TPITRMod1 records as active. No change handler is
        /// called afterwards, so totals are not recomputed here.
        /// </summary>
        private void mnuInsertRow_Click(object sender, System.EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, System.EventArgs e)
        {
            // The house-property grid is excluded by an ordinal, case-sensitive name match, so a
            // delete from it does nothing. Every other grid loses the row through
            // TPITRMod1.DeleteRows.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
            {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                // After a deletion, the matching change handler is called so that totals drop the
                // removed row. A grid whose name is not listed has the row deleted without any
                // recalculation.
                switch (TPITRMod1.activeSpread.Name)
                {
                    case "sprOSOther":
                        {
                            sprOSOther_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprOS2":
                        {
                            sprOS2_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprDeduction":
                        {
                            sprDeduction_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "spr80GA":
                        {
                            spr80GA_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "spr80GB":
                        {
                            spr80GB_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "spr80GC":
                        {
                            spr80GC_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "spr80GD":
                        {
                            spr80GD_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprIncChargebleIT3":
                        {
                            sprIncChargebleIT3_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprAdvanceTax":
                        {
                            sprAdvanceTax_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprTDS16A":
                        {
                            sprTDS16A_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprTDS26QB":
                        {
                            sprTDS26QB_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprTCS":
                        {
                            sprTCS_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprITR2SchdTR":
                        {
                            sprITR2SchdTR_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprSchUD":
                        {
                            sprSchUD_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprSch10AA":
                        {
                            sprSch10AA_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprIASDetails":
                        {
                            sprIASDetails_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprSchICDS":
                        {
                            sprSchICDS_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprCG112A":
                        {
                            sprCG112A_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }

                    case "sprCG115AD":
                        {
                            sprCG115AD_Change(null, (ChangeEventArgs)null);         // always send null / null
                            break;
                        }
                }
            }
        }
    }

}
