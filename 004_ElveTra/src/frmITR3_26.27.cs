/*
 * Prints whichever data grid on the ITR-3 form was last clicked, and keeps a few derived income
 * text boxes up to date. Each MouseDown handler stores its grid in the shared
 * TPITRMod1.activeSpread. mnuPrint_Click later reads that value, so the user must click a grid
 * before choosing Print. Printing checks either the grid's non-empty row count or a related total
 * text box before calling TPITRMod1.PrintSpreadSheet. TextChanged handlers chain recalculations:
 * net agricultural income feeds gross agricultural income, which feeds agricultural income and
 * reruns the Chapter VI-A deduction handler.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            // Stays null for grids that are gated on row count, so PrintSpreadSheet gets no extra
            // total line for them. Only the total-gated cases fill it in.
            string fontsize = null;
            // activeSpread is null until some grid's MouseDown handler has run, so the user is
            // asked to click a sheet first and nothing prints.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // The header joins the assessee name, TPITRMod1.strAY and the focused control's Tag.
            // The Tag is an object, so it is joined with late-bound Operators.AddObject and the
            // result is converted back to a string. The "/n" pieces are passed through unchanged
            // to PrintSpreadSheet.
            string header = Conversions.ToString(Operators.AddObject(Operators.AddObject((object)("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n"), ActiveControl.Tag), "/n"));
            // Dispatches on the grid's Name string. A grid with no case here (for example
            // sprImmovableAsset or spr80GA) falls out of the switch, and clicking Print then does
            // nothing and shows no message.
            switch (TPITRMod1.activeSpread.Name)
            {
                // Row-gated pattern used by many cases: when the grid's first sheet has no
                // non-empty rows, the case breaks silently. Otherwise the grid prints with the
                // header and a null fontsize.
                case "sprAuditSec":
                    if (sprAuditSec_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprBusinessActivity":
                    if (sprBusinessActivity_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                // sprPLDetails1 has a case but no body, so it never prints from this menu. The
                // same holds for sprSTCG1, sprSTCG2 and sprDeduct1 below.
                case "sprPLDetails1":
                    break;
                case "sprGoodsTraded":
                    if (sprGoodsTraded_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprFinishedProduct":
                    if (sprFinishedProduct_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprRawmaterial":
                    if (sprRawmaterial_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                // Total-gated pattern: the print depends on a text box rather than the grid's
                // rows. Conversion.Val reads the leading numeric part, so a blank box or "0" skips
                // printing and "12abc" counts as 12. For example, "150000" gives 150000 > 0, and
                // the footer is built from the raw text "150000", not the parsed number.
                case "sprSalary":
                    if (Conversion.Val(txtSalaryIncome.Text) > 0.0)
                    {
                        // The salary and house property footers keep a space after "Total:". The
                        // later total-gated cases put the value directly after the colon.
                        fontsize = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprHouseProperty":
                    if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprSTCG1":
                case "sprSTCG2":
                    break;
                // Unlike its neighbours, this case tests sprITRDetails_Sheet1 rather than a sheet
                // named after sprSTCG3.
                case "sprSTCG3":
                    if (sprITRDetails_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprSTCG4":
                    if (sprSTCG4_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprDeduct1":
                    break;
                case "sprDeduct9":
                    if (sprDeduct9_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                // Same total-gated pattern; the value of txtTotalDeductClaim decides both whether
                // to print and the text appended to the footer.
                case "sprCGDeduct":
                    if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprOSOther":
                    if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprO2":
                    if (Conversion.Val(txtDTAA.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprSchUD":
                    if (Conversion.Val(txtUD1.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprDeduction":
                    if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                // Row-gated again: the partner detail grid prints only when its first sheet holds
                // at least one non-empty row.
                case "sprSchIFPartenerDetail":
                    if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                // The tax-gated cases from here through sprITR2SchdTR each pair a grid with its
                // own total text box. A zero or negative total suppresses the print.
                case "sprIncChargebleIT3":
                    if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprAdvanceTax":
                    if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprTDS16":
                    if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprTDS16A":
                    if (Conversion.Val(txtTDS16A.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprTDS26QB":
                    if (Conversion.Val(txtSellerTDS.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprTCS":
                    if (Conversion.Val(txtTotalTCS.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                case "sprITR2SchdTR":
                    if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
                    {
                        fontsize = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                        break;
                    }
                    break;
                // The remaining cases are all row-gated, checking each grid's own first sheet.
                case "sprSchBA":
                    if (sprSchBA_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprMinorIncome":
                    if (sprMinorIncome_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchdFSI":
                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAC":
                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAD":
                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAE":
                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAF":
                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAG":
                    if (sprITR2SchFAG_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprSchITR2FAA":
                    if (sprSchITR2FAA_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2SchFAB":
                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                case "sprITR2CoOwnerProp":
                    if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount <= 0)
                        break;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
                // Same rule as the row-gated cases above, written as a single positive test
                // instead of an early break.
                case "sprTenantDetails":
                    if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, header, fontsize);
                    break;
            }
        }

        /// <summary>
        /// Gross agricultural income = net − expenditure − unabsorbed, floored at zero. Example:
        /// 50000 − 20000 − 40000 = −10000, so the box is first set to "-10000" and then to "0".
        /// Both assignments raise txtGrossAgri_TextChanged. This runs only when txtNetAgriIncome
        /// changes, so edits to the other two boxes are not picked up here.
        /// </summary>
        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            txtGrossAgri.Text = Conversions.ToString(Conversion.Val(txtNetAgriIncome.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text));
            // Val parses the value just written back, so the floor test sees the computed
            // difference.
            if (Conversion.Val(txtGrossAgri.Text) < 0.0)
                txtGrossAgri.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Copies the gross figure into txtAgriIncome. It then calls the Chapter VI-A deduction
        /// handler directly, with null sender and args, so totals that depend on agricultural
        /// income are recomputed.
        /// </summary>
        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
        {
            txtAgriIncome.Text = txtGrossAgri.Text;
            txtDeductionChapVIA_TextChanged(null, null);
        }

        /// <summary>
        /// Unless chkEditGCSetoff is ticked, CGIntraSetoff runs first so the copied totals reflect
        /// a fresh set-off. With it ticked, the user's manual edits in the grid are copied as they
        /// stand.
        /// </summary>
        private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
        {
            if (!chkEditGCSetoff.Checked)
                CGIntraSetoff();
            // FarPoint cell indexes are zero-based, so these reads take column 9 (the tenth
            // column) of rows 1 to 7. Val turns blank or non-numeric cells into 0. The row order
            // fixes which text box each category total lands in.
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
            // Row 7 of the same column is copied as the overall capital gains total rather than
            // summed here.
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value));
        }

        /// <summary>
        /// Each MouseDown handler only records its grid as the Print target. sprImmovableAsset has
        /// no case in mnuPrint_Click, so Print does nothing after clicking it.
        /// </summary>
        private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprImmovableAsset;
        }

        /// <summary>
        /// sprAOPDetails likewise has no print case, so it can be selected but not printed.
        /// </summary>
        private void sprAOPDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAOPDetails;
        }

        /// <summary>
        /// The sprSchITR2FA2, FA3 and FA4 grids have no print cases either. Only sprSchITR2FAA and
        /// the sprITR2SchFAB to FAG grids are handled.
        /// </summary>
        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        /// <summary>
        /// None of the spr80GA to spr80GD grids appears in the print switch, so selecting them
        /// leaves Print with nothing to do.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        /// <summary>
        /// sprAdvanceTax is printed only when txtTotalAdvanceTax is above zero, not based on the
        /// grid's rows.
        /// </summary>
        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditSec;
        }

        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }

        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }

        /// <summary>
        /// Printing this grid depends on txtHousePropIncome, so an empty income box blocks the
        /// print even when rows exist.
        /// </summary>
        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        /// <summary>
        /// Business income is the plain sum of four boxes, with no floor at zero. Example: 100000 +
        /// (−5000) + 0 + 2000 = 97000. Only changes to txtPGFromBusiness trigger the sum, so edits
        /// to the other three boxes do not update it here.
        /// </summary>
        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
        }

        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprMinorIncome;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        /// <summary>
        /// sprOSSI, sprOSPTI and sprOS2 have no print cases, and sprOS2 is not the same name as the
        /// sprO2 case.
        /// </summary>
        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }

        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        /// <summary>
        /// Salary prints only when txtSalaryIncome is positive, and that value is appended to the
        /// footer.
        /// </summary>
        private void sprSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalary;
        }

        /// <summary>
        /// sprSch10AA has no print case.
        /// </summary>
        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        /// <summary>
        /// sprSchUD is printed only when txtUD1 holds a positive value.
        /// </summary>
        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }

        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        /// <summary>
        /// Grows the sheet by one row when the user advances forward past its end, so entry can
        /// continue on a new line. Backward advances, where AdvanceNext is false, leave the row
        /// count unchanged.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sprSchBASheet1 = sprSchBA_Sheet1;
            // The checked addition throws OverflowException instead of wrapping if RowCount is
            // already at int.MaxValue.
            sprSchBASheet1.RowCount = checked(sprSchBASheet1.RowCount + 1);
        }
    }
}
