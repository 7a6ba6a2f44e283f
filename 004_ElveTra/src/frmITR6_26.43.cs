/*
 * Event handlers for a tax-return form keep its grids and text boxes in step. They add grid rows
 * when the user advances past the last row, recompute house-property columns and their form-wide
 * totals, and chain loss set-off figures from one text box to the next through TextChanged. They
 * also refresh tax-credit boxes from the MATC grid. Cell and text values are read with
 * Conversion.Val, so blank or non-numeric entries count as zero. Several Change handlers are
 * called directly with null arguments to rerun a recalculation after a row delete, a panel close
 * or a related edit.
 */
using System;
using System.Windows.Forms;
using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using System.Drawing;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void sprSchITR2FAA_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the edge of the sheet; moving
            // backward adds nothing.
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprSchITR2FAA_Sheet1;
                    // Appends a single empty row so entry can continue, e.g. a sheet with 5 rows
                    // grows to 6.
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // A checked upload box opens the shared upload-return form instance; otherwise control
            // goes to TPITRMod1.DITLogin.
            if (ChkuploadITR.Checked == true)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                // BringToFront after Show surfaces the form even when that instance was already
                // open behind other windows.
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
                TPITRMod1.DITLogin();
        }

        private void sprHouseProperty_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Only a forward advance is handled, and the work is delegated to HPAdvanceNext.
            if (e.AdvanceNext)
            {
                HPAdvanceNext();
            }
        }

        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            {
                // The column index is narrowed to short because HPCalculation takes a short.
                short intCol = (short)e.Column;
                // Column 0 is never recalculated; every other edited column has its whole row
                // chain and the form totals rebuilt.
                if (e.Column > 0)
                    HPCalculation(intCol);
                // When the row 4 cell of the edited column equals "False", row 5 is reset to 1.
                // This check runs after HPCalculation, so the new row 5 value only takes effect on
                // the next recalculation.
                if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, (int)e.Column].Value, "False", false))
                {
                    sprHouseProperty_Sheet1.Cells[5, (int)e.Column].Value = 1;
                }
            }
        }

        /// <summary>
        /// Recomputes one house-property column from its input rows, then rebuilds every total text
        /// box from all columns. Traced example: row 9 = 120000, rows 10 and 11 = 10000 each gives
        /// row 12 = 20000 and row 13 = 100000; with row 4 "True" and row 5 = 0.5, row 14 = 50000,
        /// row 15 = 15000; row 16 = 5000 gives row 17 = 20000; row 18 = 0 gives row 19 = 30000.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            var S_G = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, intCol].Value));
            var H_I = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, intCol].Value));
            var O_J = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, intCol].Value));
            var Line_10 = double.NaN;
            Line_10 = H_I + O_J;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = Line_10;
            sprHouseProperty_Sheet1.Cells[13, intCol].Value = S_G - Line_10;
            // Row 13 is written first and then read back, so a negative balance is clamped to 0
            // before it feeds row 14.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)) < 0)
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            // Row 4 decides whether row 5 scales the balance; otherwise the balance is used whole.
            // Math.Round here uses the default midpoint-to-even rule, so 2.5 becomes 2.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[5, intCol].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            else
                sprHouseProperty_Sheet1.Cells[14, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            // Row 15 is 30% of row 14, rounded, and is 0 whenever row 14 is zero or negative.
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) > 0)
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) * 0.3d);
            else
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            sprHouseProperty_Sheet1.Cells[17, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, intCol].Value));
            // Row 19 is not clamped, so it can go negative when row 17 exceeds row 14 plus row 18.
            sprHouseProperty_Sheet1.Cells[19, intCol].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, intCol].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, intCol].Value));
            // Every total box is blanked first so the loop can accumulate into it; Val of an empty
            // string is 0.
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
            // Sums columns 1 through NonEmptyColumnCount - 1, not just intCol, so each total
            // reflects every column. For example, three non-empty columns means columns 1 and 2
            // are summed.
            for (int i = 1, loopTo = sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i <= loopTo; i++)
            {
                txtTotalAnnualLetableValue.Text = Conversions.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[9, i].Value)));
                txtRentUnrealised.Text = Conversions.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[10, i].Value)));
                txtTaxesPaidToLA.Text = Conversions.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[11, i].Value)));
                txtTotalBPlusC.Text = Conversions.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[12, i].Value)));
                txtTotalBalance.Text = Conversions.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[13, i].Value)));
                // Rows 14 and 19 are rounded per column before being added; the other rows are
                // summed as stored.
                txTownedPropertyValue.Text = Conversions.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[14, i].Value))));
                txtTotal30Perct.Text = Conversions.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[15, i].Value)));
                txtTotalInterestPayable.Text = Conversions.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[16, i].Value)));
                txtTotalHPIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[17, i].Value)));
                txtHPArrears.Text = Conversions.ToString(Conversion.Val(txtHPArrears.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[18, i].Value)));
                txtTotalHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHouseProperty_Sheet1.Cells[19, i].Value))));
            }
        }

        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            // Toggles the tenant group box. When showing it, the box is placed at (11, 56), sized
            // 428 by 155 and raised above sibling controls.
            if (grbTenant.Visible == false)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(11, 56);
                grbTenant.BringToFront();
                grbTenant.Size = new Size(428, 155);
            }
            else
                grbTenant.Visible = false;
        }

        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            // Hides the panel and then reruns the deduction grid's recalculation before the
            // long-term gains grid's, passing null event arguments.
            pnlLTCG9.Visible = false;
            sprDeduct9_Change(null, null);
            sprLTCG_Change(null, null);
        }

        private void txtDTAA_TextChanged(object sender, EventArgs e)
        {
        }

        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // Hands validation to JsonValidationSW with "6" and an empty second argument.
            JsonValidationSW S = new JsonValidationSW();
            S.ITRSelection("6", "");
        }

        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        /// <summary>
        /// Copies row 17, columns 5 and 6, of the MATC grid into two text boxes. Its arguments are
        /// ignored, which is why it can be called with nulls.
        /// </summary>
        private void sprMATC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtTaxCredUs115JAA.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMATC_Sheet1.Cells[17, 5].Value)));
            txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMATC_Sheet1.Cells[17, 6].Value)));
        }

        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Automatic intra-head set-off runs unless the edit checkbox is ticked. CGSetOff runs
            // when the manual box is ticked, and if both conditions hold, intra set-off comes
            // first.
            if (chkEditGCSetoff.Checked == false)
            {
                CGIntraSetoff();
            }
            if (Chkmanual.Checked)
            {
                CGSetOff();
            }
            // Column 12 values are copied as-is without Val, so a blank cell gives an empty box
            // while the total below counts it as 0.
            txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTGCAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            // The total adds rows 1 to 9 of column 12, including rows 1, 6 and 8, which have no
            // box of their own here.
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)));
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            // Gross total income is the balance after set-off minus brought-forward losses,
            // floored at 0; e.g. 50000 - 60000 gives 0.
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            // The balance is the total minus current-year losses only when strictly positive, so
            // equal amounts give 0. Setting txtBalanceAftSetOff.Text raises its TextChanged when
            // the text changes, which in turn refreshes gross total income.
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
        }

        private void txtLossesOfCurrentYear_TextChanged(object sender, EventArgs e)
        {
            // Repeats the txtTotal computation so that editing either operand refreshes the
            // balance.
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) > 0d)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
            else
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
        }

        private void txtBfLossesSetOff_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the balance handler so a change to brought-forward losses also recomputes
            // gross total income.
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0d)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
        }

        private void txtTaxOthProvCurrAssYr_TextChanged(object sender, EventArgs e)
        {
            // At most one of the two outputs is non-zero. If tax under 115JB exceeds tax under
            // other provisions, the difference goes into MATC row 16, column 2; e.g. 80000 against
            // 50000 writes 30000 there and leaves the credit box at 0.
            if (Conversion.Val(txtTaxUs115JBCurrAssYr.Text) > Conversion.Val(txtTaxOthProvCurrAssYr.Text))
            {
                sprMATC_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTaxUs115JBCurrAssYr.Text) - Conversion.Val(txtTaxOthProvCurrAssYr.Text);
            }
            else
                sprMATC_Sheet1.Cells[16, 2].Value = 0;
            // The reverse case writes the excess of other-provisions tax into the credit box;
            // equal amounts leave both outputs at 0.
            if (Conversion.Val(txtTaxOthProvCurrAssYr.Text) > Conversion.Val(txtTaxUs115JBCurrAssYr.Text))
            {
                txtAmtOfTaxWithCred.Text = Conversions.ToString(Conversion.Val(txtTaxOthProvCurrAssYr.Text) - Conversion.Val(txtTaxUs115JBCurrAssYr.Text));
            }
            else
                txtAmtOfTaxWithCred.Text = Conversions.ToString(0);
            // Called explicitly so the two MATC summary boxes reflect the grid after this
            // handler's writes.
            sprMATC_Change(null, null);
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // Acts on whichever grid TPITRMod1.activeSpread currently holds.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // Rows are never deleted from the house-property grid through this menu; for that grid
            // the click does nothing.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) != 0)
            {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                // After a delete, the matching grid's Change handler is rerun with null arguments
                // so totals drop the removed rows. A null name becomes "", which matches no case,
                // and grids not listed get no recalculation.
                switch (TPITRMod1.activeSpread.Name ?? "")
                {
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

                    case "sprHPInteres":
                        {
                            sprHPInterest_Change(null, null);
                            break;
                        }
                }
            }
        }
    }
}
